' A dialog that decides how the open project, identified by its management number (KanriNo), is
' saved when it closes: kept under the same number, saved under a new number, or discarded. The OK
' handler validates the choice into the global gstrNewKanriNo. For a new number, it then rewrites
' the number in tblBukken and copies the old tblKenmei row into a row keyed by the new number.
' Next it closes both database connections and copies the work folder into the data folder with
' IsCopyDir. Unless validation or the copy result ends the handler early, it finishes by renaming
' the Jet lock and database files in the work folder and deleting that folder.
Imports System.IO
Imports System.Data.OleDb
Public Class frmCopy

    Private Sub frmCopy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The label holds the current number; option 0 and the "same number" check later both read
        ' it back from here.
        lblKanriNo.Text = L_W.KanriNo
        TxtKanriNo.Text = ""
        ' With JobNo 1 the user can only keep the number or discard, because option 1 is disabled.
        If L_W.JobNo = 1 Then
            optSyori_1.Enabled = False
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim strMsg As String
        ' Each option sets gstrNewKanriNo: the current number for option 0, the trimmed new number
        ' for option 1, and an empty string for option 2, which selects the discard path below.
        If optSyori_0.Checked Then
            gstrNewKanriNo = Me.lblKanriNo.Text
            Me.DialogResult = DialogResult.OK
        End If

        If optSyori_1.Checked Then
            ' Length is checked on the untrimmed text with AnsiLenB, so surrounding spaces count
            ' toward the 20 limit.
            If AnsiLenB(TxtKanriNo.Text) > 20 Then
                MsgBox("新管理Noが長すぎます。", MsgBoxStyle.Exclamation, Me.Text)
                TxtKanriNo.Focus()
                Exit Sub
            End If

            If Trim(TxtKanriNo.Text) = "" Then
                strMsg = "新管理No を入力して下さい。"
                MsgBox(strMsg, MsgBoxStyle.Information, My.Application.Info.Title)
                TxtKanriNo.Focus()
                Exit Sub
            End If

            If chkKanriNo(TxtKanriNo.Text) = 0 Then
                strMsg = "新管理No「 " & Trim(TxtKanriNo.Text) & " 」に使用できない文字が含まれています。" & vbCrLf & _
                   "　　（「\」「/」「:」「.」「;」「*」「?」「""」「<」「>」「|」は使用できません）"
                MsgBox(strMsg, MsgBoxStyle.Information, My.Application.Info.Title)
                TxtKanriNo.Focus()
                Exit Sub
            End If
            ' The new number becomes a folder name under the data folder, so an existing folder
            ' means the number is already taken.
            If My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & Trim(TxtKanriNo.Text)) Then
                strMsg = "新管理No「 " & Trim(TxtKanriNo.Text) & " 」は既に存在します。"
                MsgBox(strMsg, MsgBoxStyle.Information, My.Application.Info.Title)
                TxtKanriNo.Focus()
                Exit Sub
            End If
            gstrNewKanriNo = Trim(TxtKanriNo.Text)
            Me.DialogResult = DialogResult.OK
        End If

        If optSyori_2.Checked Then
            strMsg = "保存しない場合は追加・修正内容が破棄されます。"
            ' Choosing Cancel in the confirmation leaves the dialog open with no changes.
            If MsgBox(strMsg, MsgBoxStyle.OkCancel, My.Application.Info.Title) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            gstrNewKanriNo = ""
            Me.DialogResult = DialogResult.OK
        End If

        Dim strTable As String
        Dim blnRead As Boolean
        If gstrNewKanriNo <> "" Then
            '別名で保存の場合
            If gstrNewKanriNo <> L_W.KanriNo Then  'KanriNo = 物件管理Noであり変更前の管理No
                strTable = "tblBukken"
                gcmd.CommandText = "select * from " & strTable
                gdbRD = gcmd.ExecuteReader
                blnRead = gdbRD.HasRows
                gdbRD.Close()
                ' The UPDATE below needs a row to act on, so an empty tblBukken first gets one row
                ' with RecNo 1.
                If blnRead = False Then
                    gcmd.Parameters.Clear()
                    gcmd.CommandText = "INSERT INTO " & strTable & " (RecNo) VALUES (1)"
                    gcmd.ExecuteNonQuery()
                End If
                gcmd.Parameters.Clear()
                ' There is no WHERE clause, so every tblBukken row receives the new number.
                gcmd.CommandText = "UPDATE " & strTable & " SET KanriNo  = ?"
                gcmd.Parameters.AddWithValue("?", Trim(gstrNewKanriNo))
                Dim intW As Integer = gcmd.ExecuteNonQuery
                gcmd.Parameters.Clear()

                OpenBukkenDB()

                ' The old number's tblKenmei row is loaded into dgView, whose column headers are
                ' the field names; the UPDATEs further down reuse those headers as column names.
                strTable = "tblKenmei"
                gcmdKen.Parameters.Clear()
                gcmdKen.CommandText = "select * from " & strTable & " WHERE KanriNo=?"
                gcmdKen.Parameters.AddWithValue("?", Trim(L_W.KanriNo))
                On Error Resume Next
                gdbRD = gcmdKen.ExecuteReader
                Dim i As Integer
                Dim s As Integer
                For i = 0 To gdbRD.FieldCount - 1
                    dgView.Columns.Add("Column" & (i + 1), gdbRD.GetName(i))
                Next
                s = 0
                ' Row index s counts read records, so record n lands in grid row n-1.
                Do While gdbRD.Read
                    dgView.Rows.Add()
                    For i = 0 To gdbRD.FieldCount - 1
                        dgView.Item(i, s).Value = gdbRD(i).ToString
                    Next i
                    s = s + 1
                Loop
                gdbRD.Close()

                ' A row keyed by the new number is created only if none exists, so repeating a
                ' save under an existing number updates rather than duplicates.
                gcmdKen.Parameters.Clear()
                gcmdKen.CommandText = "select * from " & strTable & " WHERE KanriNo=?"
                gcmdKen.Parameters.AddWithValue("?", Trim(gstrNewKanriNo))
                On Error Resume Next
                gdbRD = gcmdKen.ExecuteReader
                blnRead = gdbRD.HasRows
                gdbRD.Close()
                If blnRead = False Then
                    gcmdKen.Parameters.Clear()
                    gcmdKen.CommandText = "INSERT INTO " & strTable & " (KanriNo)" & _
                        " VALUES (?)"
                    gcmdKen.Parameters.AddWithValue("?", Trim(gstrNewKanriNo))
                    gcmdKen.ExecuteNonQuery()
                End If
                gcmdKen.Parameters.Clear()

                Dim j As Integer
                ' Only the first loaded row is copied, and the loop starts at cell 1, so column 0
                ' is never written.
                Dim rcd As DataGridViewRow = dgView.Rows(0)
                Dim cnt As Integer
                cnt = 1
                For j = 1 To rcd.Cells.Count - 1
                    ' Empty values are skipped, leaving those columns as they were when the row
                    ' was inserted; for example, a blank field keeps the insert-time default.
                    If rcd.Cells(j).Value <> "" Then
                        gcmdKen.Parameters.Clear()
                        gcmdKen.CommandText = "UPDATE " & strTable & " SET " & _
                                dgView.Columns(j).HeaderText & " = ?" & _
                                " WHERE KanriNo = ?"
                        gcmdKen.Parameters.AddWithValue("?", rcd.Cells(j).Value)
                        gcmdKen.Parameters.AddWithValue("?", Trim(gstrNewKanriNo))
                        gcmdKen.ExecuteNonQuery()
                    End If
                Next j
                gcmdKen.Parameters.Clear()

            End If

            ' Closing the database touches its folder's timestamp, so when this connection points
            ' at the target folder, the saved time gdtKenFolderUpdate is restored afterwards.
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    On Error Resume Next
                    Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If

            End If
            If gcnKenmeiDatabase.State = ConnectionState.Open Then
                gcnKenmeiDatabase.Close()
            End If

            On Error Resume Next
            'データフォルダの存在チェック
            If Not My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & gstrNewKanriNo) Then
                My.Computer.FileSystem.CreateDirectory(gIni.strDataFolder & "\" & gstrNewKanriNo)
            End If
            On Error GoTo 0

            '一般管理へのコピー　2007/03/16
            Dim strFrom As String
            Dim strTo As String
            Dim intA As Short = 2
            Dim intB As Short = 0
            ' The copy goes from the work folder under the old number to the data folder under the
            ' new one; intA = 2 is passed through to IsCopyDir unchanged.
            strFrom = gIni.strWorkFolder & "\" & L_W.KanriNo
            strTo = gIni.strDataFolder & "\" & gstrNewKanriNo
            intB = IsCopyDir(strFrom, strTo, intA)
            ' Results 2 and 3 adopt the new number, reopen the database from the work folder,
            ' close the dialog with Cancel, and skip the cleanup below. Result 4 does the same but
            ' keeps the dialog open. Any other result continues to the timestamp and cleanup
            ' steps.
            Select Case intB
                Case 2, 3
                    L_W.KanriNo = gstrNewKanriNo
                    L_W.WriteSettings()
                    OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
                    Me.DialogResult = DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                Case 4
                    L_W.KanriNo = gstrNewKanriNo
                    L_W.WriteSettings()
                    OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
                    Me.DialogResult = DialogResult.None
                    Exit Sub
                Case Else
            End Select
            '  Directory.SetLastWriteTime に更新日時を設定しないと何故か更新日時が現在日時になる。。

            Dim dtW As Date = Directory.GetLastWriteTime(strFrom)
            Dim dtX As Date = Directory.GetLastWriteTime(strTo)
            ' The destination folder takes the last write time of EFanPlan.mdb in the source, so
            ' the folder date reflects the database rather than the copy time.
            Dim dtY As Date = Directory.GetLastWriteTime(strFrom & "\EFanPlan.mdb")
            On Error Resume Next
            Directory.SetLastWriteTime(strTo, dtY)
            On Error GoTo 0

            ' Only a save under a new number can drop the Doc subfolder, and only when the
            ' DocDelete setting is 1.
            If optSyori_1.Checked = True Then
                If gIni.DocDelete = 1 Then
                    ' ドキュメントフォルダを削除
                    If My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & gstrNewKanriNo & "\Doc") Then
                        My.Computer.FileSystem.DeleteDirectory(gIni.strDataFolder & "\" & gstrNewKanriNo & "\Doc", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If
                End If
            End If
        Else
            ' For discard, the connections are closed in the same way as in the save path,
            ' including the folder timestamp restore.
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    On Error Resume Next
                    Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If

            End If
            If gcnKenmeiDatabase.State = ConnectionState.Open Then
                gcnKenmeiDatabase.Close()
            End If
        End If

        'Jetファイルの削除
        Dim strLDBFILE As String = ""
        Dim RenameLDB As String = ""
        Dim wnt As Short = 0
        ' The lock file can linger briefly after the connections close. The loop rechecks it with
        ' no delay, and once wnt has passed 1000 (1002 checks), it renames the file instead of
        ' waiting further.
        strLDBFILE = gIni.strWorkFolder & "\" & L_W.KanriNo & "\EFanPlan.ldb"
        Do While True
            If My.Computer.FileSystem.FileExists(strLDBFILE) Then
                If wnt > 1000 Then
                    RenameLDB = System.IO.Path.ChangeExtension(strLDBFILE, "vml3")
                    On Error Resume Next  'ファイルが無い場合はエラーにならないように
                    File.Move(strLDBFILE, RenameLDB)
                    On Error GoTo 0
                    wnt = 0
                    Exit Do
                Else
                    wnt = wnt + 1
                End If
            Else
                wnt = 0
                Exit Do
            End If
        Loop

        ' The database in the work folder is renamed before the folder is deleted; the On Error
        ' Resume Next around the move means a failed rename does not stop the deletion.
        strLDBFILE = gIni.strWorkFolder & "\" & L_W.KanriNo & "\EFanPlan.mdb"
        If My.Computer.FileSystem.FileExists(strLDBFILE) Then
            RenameLDB = System.IO.Path.ChangeExtension(strLDBFILE, "vmd3")
            On Error Resume Next  'ファイルが無い場合はエラーにならないように
            File.Move(strLDBFILE, RenameLDB)
            On Error GoTo 0
        End If
        On Error Resume Next  'ファイルが無い場合はエラーにならないように
        My.Computer.FileSystem.DeleteDirectory(gIni.strWorkFolder & "\" & L_W.KanriNo, FileIO.DeleteDirectoryOption.DeleteAllContents)
        On Error GoTo 0
        ' Outside task mode 1, the whole work folder is emptied by deleting and recreating it,
        ' which also removes anything left there besides this project's folder.
        If gIni.intTASKMode <> 1 Then
            On Error Resume Next  'ファイルが無い場合はエラーにならないように
            ' Tempフォルダの物件フォルダ以外を削除するため、再作成
            My.Computer.FileSystem.DeleteDirectory(gIni.strWorkFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(gIni.strWorkFolder)
            On Error GoTo 0
        End If
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Focusing the text box selects the new-number option when it is enabled, so typing a number goes with
    ''' that choice.
    ''' </summary>
    Private Sub TxtKanriNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtKanriNo.GotFocus
        If optSyori_1.Enabled And Not optSyori_1.Checked Then
            optSyori_1.Checked() = True
        Else
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down only moves focus to OK; the user still has to press OK.
    ''' </summary>
    Private Sub TxtKanriNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtKanriNo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                Me.OK_Button.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons. Option 1 sends focus to the text box, where its
    ''' GotFocus handler keeps option 1 checked; the other options send focus to OK.
    ''' </summary>
    Private Sub optSyori_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSyori_0.Click, _
            optSyori_1.Click, optSyori_2.Click
        If sender.name = "optSyori_1" Then
            Me.TxtKanriNo.Focus()
        Else
            Me.OK_Button.Focus()
        End If
    End Sub
End Class
