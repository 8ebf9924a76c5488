' Saves the current job either under its existing KanriNo or as a copy under a new KanriNo, then
' reopens the database for whichever number is current. The OK handler first validates a new
' number. It writes that number into tblBukken and copies the old number's tblKenmei values into a
' row for the new number, using dgView as a buffer. It then closes both shared connections and
' copies the work folder into the data folder, setting folder timestamps along the way. Whether
' the work folder is renamed decides if L_W.KanriNo changes. The small handlers at the end keep
' the option buttons, text box and chkRev in step.
#Region "Imports"
Imports System.Data.OleDb
Imports System.IO
#End Region

Public Class frmSave

    ''' <summary>
    ''' The label holds the current number, which option 0 saves under. When L_W.JobNo is 1, the
    ''' save-as-new option cannot be chosen, so the text box focus handler will not select it
    ''' either.
    ''' </summary>
    Private Sub frmSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.lblKanriNo.Text = L_W.KanriNo
        Me.TxtKanriNo.Text = ""
        If L_W.JobNo = 1 Then Me.optSyori_1.Enabled = False

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' 0 means no option was checked, 1 means saving under the current number and 2 means
        ' saving as a new number. Later steps branch on this flag.
        Dim intFLG As Short = 0
        '現在の管理Noで保存
        If Me.optSyori_0.Checked = True Then
            ' gstrNewKanriNo is shared state, and being non-empty is what sends control into the
            ' save branch below, even for option 0.
            gstrNewKanriNo = Me.lblKanriNo.Text
            Me.DialogResult = DialogResult.OK
            intFLG = 1
        End If
        '別管理Noとして保存
        If Me.optSyori_1.Checked = True Then
            Dim strMsg As String
            '文字数チェック
            If AnsiLenB(Me.TxtKanriNo.Text) > 20 Then
                MsgBox("新管理Noが長すぎます。", MsgBoxStyle.Exclamation, Me.Text)
                Me.TxtKanriNo.Focus()
                Exit Sub
            End If
            '新管理Noが空白出ないかチェック
            If Trim(Me.TxtKanriNo.Text) = "" Then
                strMsg = "新管理No を入力して下さい。"
                MsgBox(strMsg, MsgBoxStyle.Information, My.Application.Info.Title)
                Me.TxtKanriNo.Focus()
                Exit Sub
            End If
            ' 文字種チェック
            If chkKanriNo(TxtKanriNo.Text) = False Then
                strMsg = "新管理No「 " & Trim(Me.TxtKanriNo.Text) & " 」に使用できない文字が含まれています。" & vbNewLine _
                        & "　　（「\」「/」「:」「.」「;」「*」「?」「""」「<」「>」「|」は使用できません）"   'KanriNoチェック
                MsgBox(strMsg, MsgBoxStyle.Information, My.Application.Info.Title)
                Me.TxtKanriNo.Focus()
                Exit Sub
            End If

            ' 入力された新管理No で既存ディレクトリがないかチェック
            If My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & Trim(Me.TxtKanriNo.Text)) = True Then
                strMsg = "新管理No「 " & Trim(Me.TxtKanriNo.Text) & " 」は既に存在します。"
                MsgBox(strMsg, MsgBoxStyle.Information, My.Application.Info.Title)
                Me.TxtKanriNo.Focus()
                Exit Sub
            End If

            gstrNewKanriNo = Trim(Me.TxtKanriNo.Text)
            Me.DialogResult = DialogResult.OK
            intFLG = 2
        End If

        ' If neither option was checked, intFLG stays 0 and this test depends on whatever
        ' gstrNewKanriNo already held.
        If gstrNewKanriNo <> "" Then    '新管理Noとして保存に処理が入る場合

            '----------------------------------------------------------------------
            '  新規にDB作成
            '----------------------------------------------------------------------
            If intFLG = 2 Then

                '---------------------------------------------------------------------
                '     Bukken DBのテーブルに新管理Noの追加処理                         
                '---------------------------------------------------------------------

                Dim strTable As String                          'テーブル名
                Dim lngRET As Integer       'リターンコード
                Dim blnHasRows As Boolean

                strTable = "tblBukken"                           'テーブル

                ' Only whether tblBukken has any row matters here. An empty table gets a single
                ' row with RecNo 1, so the UPDATE that follows has a row to change.
                gcmd.CommandText = "select * from " & strTable
                gdbRD = gcmd.ExecuteReader

                blnHasRows = gdbRD.HasRows
                gdbRD.Close()
                If blnHasRows = False Then

                    gcmd.Parameters.Clear()
                    gcmd.CommandText = "INSERT INTO " & strTable & " (RecNo) VALUES (1)"
                    gcmd.ExecuteNonQuery()

                End If

                gcmd.Parameters.Clear()
                ' There is no WHERE clause, so every row of tblBukken receives the new number.
                ' OleDb matches ? placeholders by position, not by parameter name.
                gcmd.CommandText = "UPDATE " & strTable & " SET KanriNo  = ?"
                gcmd.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))
                lngRET = gcmd.ExecuteNonQuery()
                gcmd.Parameters.Clear()

                '----------------------------------------------------------------------
                'tblKenmei　テーブルの複製
                '----------------------------------------------------------------------
                OpenBukkenDB()

                strTable = "tblKenmei"

                gcmdKen.Parameters.Clear()
                ' The old number's tblKenmei row is loaded into dgView with one grid column per
                ' field. Each field name becomes the column's header text, which later serves as
                ' the column name in the UPDATE statements.
                gcmdKen.CommandText = "select * from " & strTable & " WHERE KanriNo=?"
                gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(L_W.KanriNo))

                ' From here on, runtime errors are passed over and execution continues with the
                ' next statement, until the next On Error GoTo 0 that actually runs.
                On Error Resume Next
                gdbRD = gcmdKen.ExecuteReader

                Dim I As Integer
                For I = 0 To gdbRD.FieldCount - 1
                    Me.dgView.Columns.Add("Column" & I + 1, gdbRD.GetName(I))
                Next I

                '-- レコードセット読込
                Dim intTbl1Row As Integer = 0
                ' Every value is stored as its ToString text, so a DBNull field becomes an empty
                ' string.
                While gdbRD.Read()
                    '---新Tableに行を追加
                    Me.dgView.Rows.Add()

                    For I = 0 To gdbRD.FieldCount - 1
                        '---テーブル1の情報を読む
                        Me.dgView.Item(I, intTbl1Row).Value = gdbRD.Item(I).ToString
                    Next
                    intTbl1Row = intTbl1Row + 1 '---テーブル1の読込行を加算
                End While

                gdbRD.Close()

                ' The same query runs again with the new number to see whether the target row
                ' already exists. If it is missing, a row is inserted with only KanriNo set.
                gcmdKen.Parameters.Clear()
                gcmdKen.CommandText = "select * from " & strTable & " WHERE KanriNo=?"
                gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))

                On Error Resume Next
                gdbRD = gcmdKen.ExecuteReader

                blnHasRows = gdbRD.HasRows
                gdbRD.Close()
                If blnHasRows = False Then

                    gcmdKen.Parameters.Clear()
                    gcmdKen.CommandText = "INSERT INTO " & strTable & " (KanriNo) VALUES (?)"
                    gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))
                    gcmdKen.ExecuteNonQuery()

                End If

                gcmdKen.Parameters.Clear()

                Dim y As Integer


                ' Only the first grid row is copied, and column 0 is skipped. For example, with
                ' fields F0, A and B holding "X", "" and "5", only B is written, as UPDATE
                ' tblKenmei SET B = ? WHERE KanriNo = ? with "5" and the new number. Fields that
                ' are empty on the old row keep the new row's existing value.
                With Me.dgView.Rows(0)
                    ' レコード構成数分繰り返し
                    For y = 1 To .Cells.Count - 1
                        ' 値がある列のみ更新
                        If .Cells(y).Value <> "" Then
                            gcmdKen.Parameters.Clear()
                            gcmdKen.CommandText = "UPDATE " & strTable & " SET " & Me.dgView.Columns(y).HeaderText _
                                                & " = ?" _
                                                & " WHERE KanriNo = ?"
                            gcmdKen.Parameters.AddWithValue("@Value", .Cells(y).Value)
                            gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(gstrNewKanriNo))
                            gcmdKen.ExecuteNonQuery()
                        End If
                    Next y
                End With

                gcmdKen.Parameters.Clear()

            End If '     If intFLG = 2 Then

            ' Both shared connections are closed before any folder is copied. When gcnDatabase
            ' pointed at gstrTargetKenDataSource, that folder's last write time is set back to
            ' gdtKenFolderUpdate, so using the database leaves the folder's timestamp as recorded.
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    'update folder
                    On Error Resume Next
                    Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If
            End If

            If gcnKenmeiDatabase.State = ConnectionState.Open Then
                gcnKenmeiDatabase.Close()
            End If

            '---- 複製先のフォルダの存在チェック と 作成 ----
            On Error Resume Next
            ' Creates the new number's directory in the data folder if it is missing, ignoring any
            ' error.
            If (My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & gstrNewKanriNo) = False) Then
                My.Computer.FileSystem.CreateDirectory(gIni.strDataFolder & "\" & gstrNewKanriNo)
            End If
            On Error GoTo 0

            With L_W
                Dim strNewFolder As String  '新管理Noのフォルダ名
                Dim strTargetFolder As String   '旧管理Noのフォルダ名

                Dim intHozonkbn As Short
                Dim LastUpdate_KanriNoData As Date  '新管理Noのタイムスタンプ
                Dim LastUpdate_TargetData As Date   '旧管理Noのタイムスタンプ
                Dim LastUpdate_KanriNo As Date      '新・旧管理Noの共通DBインスタンスのタイムスタンプ

                ' The source is the old number's folder in the work folder, and the target is the
                ' new number's folder in the data folder.
                strTargetFolder = gIni.strWorkFolder & "\" & L_W.KanriNo
                strNewFolder = gIni.strDataFolder & "\" & gstrNewKanriNo
                intHozonkbn = 1
                ' A non-zero result from IsCopyDir switches L_W.KanriNo to the new number, writes
                ' settings and reopens the database under that number. Exit Sub then skips the Doc
                ' cleanup, the renaming and the Me.Close call below.
                If IsCopyDir(strTargetFolder, strNewFolder, intHozonkbn) <> 0 Then

                    L_W.KanriNo = gstrNewKanriNo
                    L_W.WriteSettings()

                    OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
                    Exit Sub
                End If

                LastUpdate_TargetData = Directory.GetLastWriteTime(strTargetFolder)
                LastUpdate_KanriNoData = Directory.GetLastWriteTime(strNewFolder)
                ' The new folder is given the last write time of EFanPlan.mdb in the old work
                ' folder, not the time of the copy.
                LastUpdate_KanriNo = Directory.GetLastWriteTime(strTargetFolder & "\EFanPlan.mdb")

                On Error Resume Next
                Directory.SetLastWriteTime(strNewFolder, LastUpdate_KanriNo)
                On Error GoTo 0

            End With    'L_w

        Else

            ' With nothing to save, connections are closed and the folder timestamp restored
            ' exactly as in the save branch.
            If gcnDatabase.State = ConnectionState.Open Then
                gcnDatabase.Close()
                If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                    'update folder
                    On Error Resume Next
                    Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                    On Error GoTo 0
                End If
            End If

            If gcnKenmeiDatabase.State = ConnectionState.Open Then
                gcnKenmeiDatabase.Close()
            End If

        End If

        If intFLG = 2 Then

            '---- Doc ファイル 削除有効の場合（intdocdelete=1）は新管理No格納フォルダの .Docファイルがあれば削除 
            If gIni.DocDelete = 1 Then
                ' When DocDelete is 1, the Doc subfolder copied into the new data folder is
                ' removed along with all its contents.
                If (My.Computer.FileSystem.DirectoryExists(gIni.strDataFolder & "\" & gstrNewKanriNo & "\Doc")) Then
                    My.Computer.FileSystem.DeleteDirectory(gIni.strDataFolder & "\" & gstrNewKanriNo & "\Doc", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            End If

            '------------------------------------------------------------------------------------------------------
            '　「物件Noの変更」がONの場合、以降管理ファイル（INIファイル、DBファイル、地震感知フォルダ内の名称を、
            '　　物件No　⇒　新管理No　に変更する。
            '------------------------------------------------------------------------------------------------------
            Dim blnRenamed As Boolean = False
            ' When chkRev is checked, the work folder itself is renamed to the new number.
            If Me.chkRev.Checked = True Then
                On Error Resume Next
                ' ブレード管理フォルダ内物件フォルダの名称を 新管理Noに変更
                My.Computer.FileSystem.RenameDirectory(gIni.strWorkFolder & "\" & L_W.KanriNo, gstrNewKanriNo)
                ' The On Error statement just above clears Err, so Err.Number here reflects only
                ' the rename, and zero means success.
                blnRenamed = (Err.Number = 0)
                On Error GoTo 0
                If blnRenamed = False Then
                    MsgBox("物件フォルダの名称を変更できませんでした。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If
            If blnRenamed = True Then

                '- Doc ファイル 削除有効の場合（intdocdelete=1）は新管理No格納フォルダの .Docファイルがあれば削除 
                If gIni.DocDelete = 1 Then
                    If (My.Computer.FileSystem.DirectoryExists(gIni.strWorkFolder & "\" & gstrNewKanriNo & "\Doc")) Then
                        My.Computer.FileSystem.DeleteDirectory(gIni.strWorkFolder & "\" & gstrNewKanriNo & "\Doc", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If
                End If

                ' After a rename, L_W.KanriNo follows the work folder to the new number, settings
                ' are written and the database is reopened under the new number.
                L_W.KanriNo = gstrNewKanriNo
                L_W.WriteSettings()

                OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)

            Else
                ' Without a rename, the database is reopened under the old number. tblBukken's
                ' KanriNo is then written back to that number in every row, through the same
                ' empty-table check as above.
                OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)

                '----------------------------------------------------------------------
                '     Bukken DBのテーブルの管理No更新処理                         
                '----------------------------------------------------------------------

                Dim strTable As String                          'テーブル名
                Dim lngRET As Integer       'リターンコード
                Dim blnHasRows As Boolean

                strTable = "tblBukken"                           'テーブル

                gcmd.CommandText = "select * from " & strTable
                gdbRD = gcmd.ExecuteReader

                blnHasRows = gdbRD.HasRows
                gdbRD.Close()
                If blnHasRows = False Then

                    gcmd.Parameters.Clear()
                    gcmd.CommandText = "INSERT INTO " & strTable & " (RecNo) VALUES (1)"
                    gcmd.ExecuteNonQuery()

                End If

                gcmd.Parameters.Clear()
                gcmd.CommandText = "UPDATE " & strTable & " SET KanriNo  = ?"
                gcmd.Parameters.AddWithValue("@KanriNo", Trim(L_W.KanriNo))
                lngRET = gcmd.ExecuteNonQuery()
                gcmd.Parameters.Clear()


            End If

        Else
            ' Option 0, or no option at all, only reopens the database for the current number.
            OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)

        End If

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel changes no shared state, and the connections stay as they were.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering the text box implies saving as a new number, so option 1 is selected and chkRev
    ''' enabled, unless option 1 was disabled at load.
    ''' </summary>
    Private Sub TxtKanriNo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtKanriNo.GotFocus
        If Me.optSyori_1.Checked = False AndAlso Me.optSyori_1.Enabled = True Then
            Me.optSyori_1.Checked = True
            Me.chkRev.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Enter or Down only moves focus to OK; the save runs when OK is clicked.
    ''' </summary>
    Private Sub TxtKanriNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtKanriNo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                Me.OK_Button.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Both option buttons share this handler and are told apart by the late-bound Name of sender.
    ''' Only option 1 enables chkRev, whose state is read only when intFLG is 2.
    ''' </summary>
    Private Sub optSyori_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSyori_0.Click, optSyori_1.Click
        If sender.name = "optSyori_1" Then
            Me.chkRev.Enabled = True
            Me.TxtKanriNo.Focus()
        Else
            Me.chkRev.Enabled = False
            Me.OK_Button.Focus()
        End If
    End Sub

End Class
