' Lists the property folders under gIni.strDataFolder in a C1FlexGrid, filters them by management
' number and name, and hands the chosen management number back to the caller, optionally deleting
' that property. There are two paths. When EKenmeiDB.mdb is absent from the data folder,
' ListBukken and GetBukken open each folder's own database in turn. When the index is present,
' ListBukkenNew and GetBukkenNew read rows from the tblKenmei index first and open a folder's
' database only to add missing data or to sync the index. Every path shares the global
' connections, commands and the single reader gdbRD, so each reader is closed before the next
' query and each folder's connection is closed before the next folder is opened. Load sets Tag so
' that the first Activated event builds the grid and runs a search once; OK and Cancel set
' DialogResult and close the form.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

''' <summary>
''' Dialog form whose result is read by its caller through DialogResult and strKanriNo.
''' </summary>
Friend Class frmBukken
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by cmdOK_Click to the trimmed management number, taken from the selected row or from the
    ''' typed text, before the form closes with OK.
    ''' </summary>
    Public strKanriNo As String
    ''' <summary>
    ''' Read once in the first Activated event to choose the mode label's text and colour; a value
    ''' outside the four handled cases leaves the label text as designed, with a black foreground.
    ''' </summary>
    Public strMode As String

    ''' <summary>
    ''' Grid column positions. Columns 0 to 5 get visible headers in Activated; PlanNo and RowNo get
    ''' width 0, so they are hidden.
    ''' </summary>
    Private Enum ItiranCol
        KanriNo = 0
        Kenmei
        EditDate
        PlanName
        Comment
        VerNo
        ''' <summary>
        ''' Holds " " &amp; PlanNo as a string; cmdOK_Click reads it back through CIntSafty to
        ''' decide which plan goes with the selection.
        ''' </summary>
        PlanNo
        ''' <summary>
        ''' Holds the row index at the moment the row was added, so it keeps the insertion order
        ''' after the grid is sorted.
        ''' </summary>
        RowNo
    End Enum

	''' <summary>
	''' Per-column sort-state flags; each list builder resets mcintSortFlg3 to 0 after its
	''' descending EditDate sort.
	''' </summary>
	Private mcintSortFlg1 As Short
	Private mcintSortFlg2 As Short
	Private mcintSortFlg3 As Short
	Private mcintSortFlg4 As Short
	Private mcintSortFlg5 As Short

	''' <summary>
	''' Fills the grid with every folder whose database OpenKenDB can open, reading tblBukken,
	''' tblPlan, tblVer and, if present, tblBukken3 from that folder's database. Returns False when
	''' no rows result.
	''' </summary>
	Private Function ListBukken() As Boolean
		Dim strBuff As String
		Dim intStartPos As Integer

		'OLE DBの処理に変更 2017.01
		ListBukken = False
		Me.Cursor = Cursors.WaitCursor

		' Setting the count to 1 drops every data row while keeping the header; setting it to 2
		' adds one blank row, which becomes the slot the next found folder is written into.
		flexBukken.Rows.Count = 1
		flexBukken.Rows.Count = 2

		'物件一覧作成
		strBuff = Dir(gIni.strDataFolder & "\*", FileAttribute.Directory)
		' Dir with a pattern starts the enumeration and Dir() continues it, so another pattern
		' call to Dir inside this loop would restart the listing.
		Do Until strBuff = ""
			' Dir with FileAttribute.Directory also returns plain files, so GetAttr is checked
			' before a name is treated as a property folder.
			If strBuff <> "." And strBuff <> ".." Then
				'Get the file attributes.
				If (GetAttr(gIni.strDataFolder & "\" & strBuff) And FileAttribute.Directory) = FileAttribute.Directory Then   'フォルダーの処理
					' Errors raised while opening are trapped, and a folder whose database cannot
					' be opened is left out of the list.
					On Error Resume Next
					OpenKenDB(strBuff, gIni.strDataFolder)
					If Err.Number = 0 Then
						On Error GoTo 0

						' The blank last row is filled and a new blank row is appended. Example:
						' with header plus blank, the count is 2, the first folder goes to row 1
						' and the count becomes 3; the second goes to row 2 and the count becomes
						' 4.
						intStartPos = flexBukken.Rows.Count - 1
						flexBukken.Rows.Count = flexBukken.Rows.Count + 1
						' The leading half-width space is kept in every text cell; cmdOK_Click
						' trims it off again when reading the number.
						flexBukken.Item(intStartPos, 0) = " " & strBuff   '管理No設定(頭の部分を半角スペースで詰める)

						'DBの項目読込(tblBukken)
						gcmd.CommandText = "select * from tblBukken"
						gdbRD = gcmd.ExecuteReader()
						' Only the first row of each table is used; an empty table leaves the name
						' and date cells blank.
						If Not gdbRD.HasRows Then
							flexBukken.Item(intStartPos, 1) = ""    '件名設定
							flexBukken.Item(intStartPos, 2) = ""    '更新日設定
						Else
							gdbRD.Read()
							flexBukken.Item(intStartPos, 1) = " " & RTrim(gdbRD("Kenmei").ToString)    '件名設定
							flexBukken.Item(intStartPos, 2) = gdbRD("EditDate").ToString   '更新日設定
						End If
						gdbRD.Close()

						gcmd.CommandText = "select * from tblPlan"
						gdbRD = gcmd.ExecuteReader()
						If Not gdbRD.HasRows Then
							flexBukken.Item(intStartPos, 3) = ""    '換気プラン設定
							flexBukken.Item(intStartPos, 6) = ""    '換気プランNo設定
						Else
							gdbRD.Read()
							flexBukken.Item(intStartPos, 3) = " " & gdbRD("PlanName").ToString   '換気プラン設定
							flexBukken.Item(intStartPos, 6) = " " & gdbRD("PlanNo").ToString   '換気プランNo設定
						End If
						gdbRD.Close()

						Dim strVer As String
						' Read under Resume Next, so a folder without tblVer or a Ver column keeps
						' an empty version cell instead of aborting the listing.
						On Error Resume Next

						gcmd.CommandText = "select * from tblVer"
						gdbRD = gcmd.ExecuteReader()
						If Not gdbRD.HasRows Then
						Else
							gdbRD.Read()
							strVer = gdbRD("Ver").ToString   'Ver設定
							flexBukken.Item(intStartPos, 5) = " " & strVer   'Ver文字列
						End If
						gdbRD.Close()
						On Error GoTo 0
						' Recorded before sorting, so the cell keeps the row's original position.
						flexBukken.Item(intStartPos, 7) = intStartPos

						'コメント
						If TblCheck_Comment("tblBukken3") Then
							gcmd.CommandText = "select * from tblBukken3"
							gdbRD = gcmd.ExecuteReader()
							If Not gdbRD.HasRows Then
								flexBukken.Item(intStartPos, 4) = ""
							Else
								gdbRD.Read()
								flexBukken.Item(intStartPos, 4) = " " & gdbRD("ken_Comment").ToString
							End If
							gdbRD.Close()
						Else
							flexBukken.Item(intStartPos, 4) = ""
						End If

						' Each folder's connection is closed before the next folder is opened.
						' Opening an Access file can touch its folder, so for the target folder
						' the recorded time gdtKenFolderUpdate is written back as the folder's
						' last-write time.
						If gcnDatabase.State = ConnectionState.Open Then
							gcnDatabase.Close()
							If gstrTargetKenDataSource = gcnDatabase.DataSource Then
								On Error Resume Next
								System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
								On Error GoTo 0
							End If
						End If
					End If
				End If
				' Restores normal error handling, because the Resume Next set above would
				' otherwise carry into the next folder.
				On Error GoTo 0
			End If
			' Continues the enumeration started with the pattern call above.
			strBuff = Dir()
		Loop

		'一覧で最後に空白が作成されるため、行番号を減らして対処
		flexBukken.Rows.Count = flexBukken.Rows.Count - 1

		'ソート処理を入れる

		If flexBukken.Rows.Count = 1 Then
			' Returning False here lets the Activated handler skip its follow-up search.
			MsgBox("データは一件も有りません。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
			Me.Cursor = Cursors.Default
			Exit Function
		End If

		'表示データをソートする
		flexBukken.Row = 1

		'２ソートは更新日データでソート
		flexBukken.Cols.Item(CInt(ItiranCol.EditDate)).Sort = SortFlags.Descending
		' The date cells hold strings, so the descending order follows the text of each date
		' rather than a parsed date.
		flexBukken.Sort(SortFlags.UseColSort, CInt(ItiranCol.EditDate))
		mcintSortFlg3 = 0

		' Leaves the current cell on the first data row, which is the newest after the sort.
		flexBukken.Col = 0
		flexBukken.Row = 1

		'MDBの場合、対象の物件が開いている場合があるため

		If gcnDatabase.State = ConnectionState.Open Then
			gcnDatabase.Close()
			If gstrTargetKenDataSource = gcnDatabase.DataSource Then
				On Error Resume Next
				System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
				On Error GoTo 0
			End If
		End If

		Me.Cursor = Cursors.Default
		' The closing step above handles the case where the last folder's connection was left
		' open.
		ListBukken = True

	End Function

	''' <summary>
	''' Index-backed listing; it needs OpenBukkenDB to have opened gcnKenmeiDatabase beforehand, as
	''' all callers do. A folder found in tblKenmei is listed from the index, and its own database
	''' is opened only for the comment. A folder missing from the index is read directly, as
	''' ListBukken does. Afterwards, index rows whose EFanPlan.mdb no longer exists are deleted.
	''' </summary>
	Private Function ListBukkenNew() As Boolean

        'OLE DBの処理に変更 2017.01
        Dim strBuff As String
        Dim intStartPos As Integer

        ' 0 means the folder has no tblKenmei row; 1 means a grid row was already written from the
        ' index.
        Dim dbFlg As Short
        Dim intListCount As Integer
        Dim intCount As Integer

        ListBukkenNew = False
		Me.Cursor = Cursors.WaitCursor

		flexBukken.Rows.Count = 1
		flexBukken.Rows.Count = 2

        '物件一覧作成
        strBuff = Dir(gIni.strDataFolder & "\*", FileAttribute.Directory)
        Do Until strBuff = ""
            If strBuff <> "." And strBuff <> ".." Then
                'Get the file attributes.
                If (GetAttr(gIni.strDataFolder & "\" & strBuff) And FileAttribute.Directory) = FileAttribute.Directory Then   'フォルダーの処理
                    dbFlg = 0

                    ' OLE DB binds the "?" placeholder by position, so only the order of
                    ' AddWithValue calls matters, not the parameter name.
                    gcmdKen.CommandText = "select * from tblKenmei WHERE KanriNo=?"
                    gcmdKen.Parameters.Clear()
                    gcmdKen.Parameters.AddWithValue("KanriNo", strBuff)
                    On Error Resume Next

                    gdbRD = gcmdKen.ExecuteReader
                    gcmdKen.Parameters.Clear()
                    If Not gdbRD.HasRows Then
                    Else
                        gdbRD.Read()
                        intStartPos = flexBukken.Rows.Count - 1
                        flexBukken.Rows.Count = flexBukken.Rows.Count + 1
                        ' The index row supplies every column except the comment, so the folder
                        ' database is not read for these values.
                        flexBukken.Item(intStartPos, 0) = " " & Trim(gdbRD("KanriNo").ToString)   '管理No設定(頭の部分を半角スペースで詰める)
                        flexBukken.Item(intStartPos, 5) = " " & Trim(gdbRD("Ver").ToString)   'Ver設定(トリムしてスペース追加)
                        flexBukken.Item(intStartPos, 1) = " " & RTrim(gdbRD("Kenmei").ToString)    '件名設定
                        flexBukken.Item(intStartPos, 2) = " " & Trim(gdbRD("EditDate").ToString)   '更新日設定
                        flexBukken.Item(intStartPos, 3) = " " & Trim(gdbRD("Plan").ToString)   '換気プラン設定
                        flexBukken.Item(intStartPos, 6) = " " & Trim(gdbRD("PlanNo").ToString)   '換気プランNo設定
                        ' Same insertion-index bookkeeping as in ListBukken.
                        flexBukken.Item(intStartPos, 7) = intStartPos
                        dbFlg = 1
                    End If
                    gdbRD.Close()

                    ' Folder not in the index: the row is built from the folder database in plan,
                    ' name, version, comment order.
                    If dbFlg = 0 Then
                        On Error Resume Next
                        OpenKenDB(strBuff, gIni.strDataFolder)
                        If Err.Number <> 0 Then
                            ' Jumps past the close step to the label at the loop tail, so that
                            ' error handling is reset before the next Dir().
                            GoTo GoNextBukken   'エラーの場合は次の物件に行く
                        End If
                        On Error GoTo 0

                        intStartPos = flexBukken.Rows.Count - 1
                        flexBukken.Rows.Count = flexBukken.Rows.Count + 1
                        flexBukken.Item(intStartPos, 0) = " " & strBuff   '管理No設定(頭の部分を半角スペースで詰める)
                        gcmd.CommandText = "select * from tblPlan"
                        gdbRD = gcmd.ExecuteReader()
                        If Not gdbRD.HasRows Then
                            flexBukken.Item(intStartPos, 3) = ""    '換気プラン設定
                            flexBukken.Item(intStartPos, 6) = ""    '換気プランNo設定
                        Else
                            gdbRD.Read()
                            flexBukken.Item(intStartPos, 3) = " " & gdbRD("PlanName").ToString   '換気プラン設定
                            flexBukken.Item(intStartPos, 6) = " " & gdbRD("PlanNo").ToString   '換気プランNo設定
                        End If
                        gdbRD.Close()

                        'DBの項目読込(tblBukken)
                        gcmd.CommandText = "select * from tblBukken"
                        gdbRD = gcmd.ExecuteReader()
                        If Not gdbRD.HasRows Then
                            flexBukken.Item(intStartPos, 1) = ""    '件名設定
                            flexBukken.Item(intStartPos, 2) = ""    '更新日設定
                        Else
                            gdbRD.Read()
                            flexBukken.Item(intStartPos, 1) = " " & RTrim(gdbRD("Kenmei").ToString)    '件名設定
                            flexBukken.Item(intStartPos, 2) = " " & gdbRD("EditDate").ToString   '更新日設定
                        End If
                        gdbRD.Close()

                        Dim strVer As String
                        On Error Resume Next
                        gcmd.CommandText = "select * from tblVer"
                        gdbRD = gcmd.ExecuteReader()
                        If Not gdbRD.HasRows Then
                        Else
                            gdbRD.Read()
                            strVer = gdbRD("Ver").ToString   'Ver設定

                            ' Strings of six or more characters are cut to start at "Ver".
                            ' Example: "Tool Ver1.2" has length 11 and "Ver" at index 5, so
                            ' Substring(5, 6) gives "Ver1.2".
                            If Len(strVer) >= 6 Then
                                strVer = strVer.Substring(strVer.IndexOf("Ver"), strVer.Length - strVer.IndexOf("Ver"))
                            End If

                            flexBukken.Item(intStartPos, 5) = " " & strVer   'Ver文字列
                        End If
                        gdbRD.Close()
                        On Error GoTo 0
                        flexBukken.Item(intStartPos, 7) = intStartPos

                        'コメント

                        If TblCheck_Comment("tblBukken3") Then
                            gcmd.CommandText = "select * from tblBukken3"
                            gdbRD = gcmd.ExecuteReader()
                            If Not gdbRD.HasRows Then
                                flexBukken.Item(intStartPos, 4) = ""
                            Else
                                gdbRD.Read()
                                flexBukken.Item(intStartPos, 4) = " " & gdbRD("ken_Comment").ToString
                            End If
                            gdbRD.Close()
                        Else
                            flexBukken.Item(intStartPos, 4) = ""
                        End If
                    Else
                        ' Indexed row: tblKenmei does not supply the comment, so the folder
                        ' database is still opened to fill column 4.
                        On Error Resume Next
                        OpenKenDB(strBuff, gIni.strDataFolder)
                        If Err.Number <> 0 Then
                            GoTo GoNextBukken   'エラーの場合は次の物件に行く
                        End If
                        On Error GoTo 0

                        If TblCheck_Comment("tblBukken3") Then
                            gcmd.CommandText = "select * from tblBukken3"
                            gdbRD = gcmd.ExecuteReader()
                            If Not gdbRD.HasRows Then
                                flexBukken.Item(intStartPos, 4) = ""
                            Else
                                gdbRD.Read()
                                flexBukken.Item(intStartPos, 4) = " " & gdbRD("ken_Comment").ToString
                            End If
                            gdbRD.Close()
                        Else
                            flexBukken.Item(intStartPos, 4) = ""
                        End If
                    End If

                    If gcnDatabase.State = ConnectionState.Open Then
                        gcnDatabase.Close()
                        If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                            On Error Resume Next
                            System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                            On Error GoTo 0
                        End If
                    End If

                End If
' Shared jump target for folders that fail to open; it resets error handling before the next
' entry.
GoNextBukken:
                On Error GoTo 0
            End If
            strBuff = Dir()
        Loop

        '一覧で最後に空白が作成されるため、行番号を減らして対処
        flexBukken.Rows.Count = flexBukken.Rows.Count - 1


        '存在しないフォルダ分は削除する
        gcmdKen.CommandText = "select * from tblKenmei"

        On Error Resume Next
        gdbRD = gcmdKen.ExecuteReader
        ' Counts the keys to delete; it doubles as the next free row index in dgView.
        intListCount = 0 '新たにカウントするための変数を設定(下の方で配列サイズとして使用）

        ' dgView is used as a scratch list of keys, so the deletes can run after the reader on
        ' gcmdKen has been closed; an open reader blocks further commands on the same connection.
        dgView.ColumnCount = 0       'Reset things
        dgView.Rows.Clear()      'Reset things

        dgView.Columns.Add("Column1", "KanriNo")
        Do While gdbRD.Read()

            ' Only the EFanPlan.mdb file is checked; a folder that exists without that file still
            ' counts as gone.
            strBuff = gIni.strDataFolder & "\" & Trim(gdbRD("KanriNo").ToString) & "\EFanPlan.mdb"
            If Not My.Computer.FileSystem.FileExists(strBuff) Then
                dgView.Rows.Add()
                dgView.Item(0, intListCount).Value = gdbRD("KanriNo").ToString
                intListCount = intListCount + 1
            End If
        Loop

        gdbRD.Close()

        ' Each stored key is deleted with its own parameterised statement; with no stale keys the
        ' loop is skipped.
        If intListCount > 0 Then
            For intCount = 0 To intListCount - 1
                gcmdKen.CommandText = "delete * from tblKenmei WHERE KanriNo=?"
                gcmdKen.Parameters.Clear()
                gcmdKen.Parameters.AddWithValue("KanriNo", dgView.Item(0, intCount).Value)
                gcmdKen.ExecuteNonQuery()
                gcmdKen.Parameters.Clear()
            Next
        End If

        'ソート処理を入れる

        If flexBukken.Rows.Count = 1 Then
            ' Checked after the cleanup, so stale index rows are removed even when nothing is
            ' listed.
            MsgBox("データは一件も有りません。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Me.Cursor = Cursors.Default
            Exit Function
        End If

        '表示データをソートする
        flexBukken.Row = 1

        '２ソートは更新日データでソート
        flexBukken.Cols.Item(CInt(ItiranCol.EditDate)).Sort = SortFlags.Descending
        ' Same descending text sort on the date column as the other list builders.
        flexBukken.Sort(SortFlags.UseColSort, CInt(ItiranCol.EditDate))
        mcintSortFlg3 = 0

        flexBukken.Col = 0
        flexBukken.Row = 1

        Me.Cursor = Cursors.Default
        ListBukkenNew = True

        ' Both the last folder connection and the index connection are closed, so the caller
        ' starts from closed connections.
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

        On Error GoTo 0

    End Function

	''' <summary>
	''' Refreshes the index state through UpdateKenmei and stores the list checkbox in gIni before
	''' closing with Cancel.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		UpdateKenmei()
		gIni.intKenList = chkItiran.CheckState
        DialogResult = Windows.Forms.DialogResult.Cancel

		Me.Close()

	End Sub
	''' <summary>
	''' Lets the user pick a new data folder and, if it changed, rebuilds or clears the list for it.
	''' </summary>
	Private Sub cmdData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdData.Click

		Dim strBuff As String
		On Error GoTo cmdData_Err

		' The old folder is kept so that a cancelled or unchanged choice causes no reload.
		strBuff = gIni.strDataFolder

		'件名 保存先変更処理追加
		Dim objDialog As New FolderBrowserDialog

		objDialog.SelectedPath = gIni.strDataFolder
		objDialog.ShowNewFolderButton = False
		objDialog.Description = "物件データ保存先フォルダを選択して下さい。"

		' Only an OK result changes gIni.strDataFolder; Cancel keeps the current folder.
		If objDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			gIni.strDataFolder = objDialog.SelectedPath
		End If

		If strBuff <> gIni.strDataFolder Then
			' With the list option checked, the grid is only emptied and not refilled, matching
			' the startup behaviour.
			If chkItiran.CheckState = 1 Then
				If flexBukken.Rows.Count > 1 Then
					flexBukken.Rows.Count = 1
				End If

			Else
				'件名DBファイルがない場合は旧システムのため、従来の処理を行う
				If Not My.Computer.FileSystem.FileExists(gIni.strDataFolder & "\EKenmeiDB.mdb") Then
					' The presence of EKenmeiDB.mdb in the new folder chooses between the direct
					' and the index-backed listing.
					If ListBukken() = False Then
						Exit Sub
					End If
				Else
					OpenBukkenDB()
					' The index connection is closed on both the failure and the success path,
					' because ListBukkenNew may leave it open when it exits early.
					If ListBukkenNew() = False Then
						If gcnKenmeiDatabase.State = ConnectionState.Open Then
							gcnKenmeiDatabase.Close()
						End If
						Exit Sub
					End If

					If gcnKenmeiDatabase.State = ConnectionState.Open Then
						gcnKenmeiDatabase.Close()
					End If
				End If
			End If

			' The label is updated only when the folder actually changed.
			lblDataFolder.Text = "件名ﾃﾞｰﾀ保存先：" & gIni.strDataFolder
		End If

		txtKanriNo.Focus()
		On Error GoTo 0

		Exit Sub
' ErrMsg decides whether to continue; when it returns True, execution resumes after the failing
' statement.
cmdData_Err: 
		If ErrMsg(Err.Number, "cmdData_Click") Then
			On Error GoTo 0
			Resume Next
		End If
		On Error GoTo 0
	End Sub
	''' <summary>
	''' Runs the filtered search with the current text boxes, choosing the direct or index-backed
	''' search by whether EKenmeiDB.mdb exists.
	''' </summary>
	Private Sub cmdKensaku_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdKensaku.Click

		Dim result As Boolean

		' UpdateKenmei is called only when the grid already has data rows.
		If flexBukken.Rows.Count > 1 Then
			UpdateKenmei()
		End If

		'件名DBファイルがない場合は旧システムのため、従来の処理を行う
		If Not My.Computer.FileSystem.FileExists(gIni.strDataFolder & "\EKenmeiDB.mdb") Then

			' A False result means no folder matched; the grid stays empty apart from its header.
			result = GetBukken()

			If Not result Then  'データなし
				Exit Sub
			End If
		Else
			' The index connection opened here is closed on both outcomes.
			OpenBukkenDB()
			result = GetBukkenNew()

			If Not result Then  'データなし
				If gcnKenmeiDatabase.State = ConnectionState.Open Then
					gcnKenmeiDatabase.Close()
				End If
				Exit Sub
			End If

			If gcnKenmeiDatabase.State = ConnectionState.Open Then
				gcnKenmeiDatabase.Close()
			End If
		End If
    End Sub

	''' <summary>
	''' Takes the selected or typed management number, settles the plan values, and in delete mode
	''' removes the property before closing with OK.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim strTmpKanriNo As String
		' With only the header row there is nothing to choose, so the click does nothing.
		' Otherwise the number is taken from column 0 of the current row and trimmed of its
		' leading space.
		If flexBukken.Rows.Count = 1 Then
		Else

			'選択行が無いとき
			strKanriNo = Trim(flexBukken.Item(CObj(flexBukken.Row), 0))

			'選択行が無いのに、対象物件名が入っているとき
			If Trim(strKanriNo) = "" Or Trim(strKanriNo) <> Trim(txtKanriNo.Text) Then
				'選択行が無いのに、対象物件名が入っているとき
				If Trim(strKanriNo) = "" Then
					Dim strKanriFolder As String
					' With no selected number, the typed number must name a folder under the data
					' folder that contains EFanPlan.mdb.
					strKanriFolder = gIni.strDataFolder & "\" & Trim(txtKanriNo.Text)

					If My.Computer.FileSystem.DirectoryExists(strKanriFolder) = False Then
						MsgBox("指定の管理Noの物件がありません。")
						Exit Sub
					End If

					If My.Computer.FileSystem.FileExists(strKanriFolder & "\EFanPlan.mdb") = False Then
						MsgBox("指定の管理Noの物件がありません。")
						Exit Sub
					End If

					' The typed number becomes the result even though it was not picked from the
					' grid.
					strKanriNo = Trim(txtKanriNo.Text)

					On Error Resume Next
					strTmpKanriNo = Trim(txtKanriNo.Text)
					OpenKenDB(strTmpKanriNo, gIni.strDataFolder)
					If Err.Number <> 0 Then
						GoTo GoNextBukken   'エラーの場合は次の物件に行く
					End If

					' The plan values come straight from the folder's tblPlan, because no grid row
					' holds them.
					gcmd.CommandText = "select * from tblPlan"
					gdbRD = gcmd.ExecuteReader()
					If Not gdbRD.HasRows Then
						' An empty tblPlan sets the plan number to 0 and leaves the plan name as
						' it was.
						L_W.PlanNo = 0
					Else
						gdbRD.Read()
						L_W.PlanNo = gdbRD("PlanNo").ToString   '換気プランNo設定
						L_W.PlanName = gdbRD("PlanName").ToString   '換気プラン設定
					End If
					gdbRD.Close()

					' Same close and timestamp restore as the list builders.
					If gcnDatabase.State = ConnectionState.Open Then
						gcnDatabase.Close()
						If gstrTargetKenDataSource = gcnDatabase.DataSource Then
							On Error Resume Next
							System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
							On Error GoTo 0
						End If
					End If

GoNextBukken:
					On Error GoTo 0
				Else
					If Trim(strKanriNo) = "" Then
						MsgBox("物件が選択されていません。")
						Exit Sub
					End If

					'選択行が有るのに、対象物件名が入っていないとき
					If CBool(CIntSafty(flexBukken.Item(flexBukken.Row, 6))) And L_W.PlanNo <> CIntSafty(flexBukken.Item(flexBukken.Row, 6)) Then
						' The plan from the grid is taken only when the hidden plan-number cell is
						' nonzero and differs from the current value. Example: a cell of " 3"
						' against a current value of 5 changes it to 3, and the name comes from
						' column 3.
						L_W.PlanNo = CIntSafty(flexBukken.Item(flexBukken.Row, 6))
						L_W.PlanName = Trim(flexBukken.Item(CObj(flexBukken.Row), 3))
					End If
					' A zero or unreadable plan number in the grid clears both plan values.
					If CIntSafty(flexBukken.Item(flexBukken.Row, 6)) = 0 Then
						L_W.PlanNo = 0
						L_W.PlanName = ""
					End If

				End If
			Else

				'選択行が有るのに、対象物件名が入っていないとき
				If CBool(CIntSafty(flexBukken.Item(flexBukken.Row, 6))) And L_W.PlanNo <> CIntSafty(flexBukken.Item(flexBukken.Row, 6)) Then
                    ' The selected row matches the typed number, so the plan is taken from the
                    ' grid in the same way.
                    L_W.PlanNo = CIntSafty(flexBukken.Item(flexBukken.Row, 6))
                    L_W.PlanName = Trim(flexBukken.Item(CObj(flexBukken.Row), 3))
                End If
                If CIntSafty(flexBukken.Item(flexBukken.Row, 6)) = 0 Then
                    L_W.PlanNo = 0
                    L_W.PlanName = ""
                End If

                ' UpdateKenmei runs only on this branch, where the selection and the typed number
                ' agree.
                UpdateKenmei()

            End If

            ' The checkbox state is saved for the next time the form opens.
            gIni.intKenList = chkItiran.CheckState

            ' JobNo 3 selects delete mode: the user must confirm, and the default button is No.
            If L_W.JobNo = 3 Then
                L_W.KanriNo = strKanriNo

                If Not MsgBox("物件を削除すると全てのデータが消えます。" & vbCrLf & "この物件を本当に削除しますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, My.Application.Info.Title) = MsgBoxResult.Yes Then
                    Exit Sub
                End If

                On Error Resume Next

                '保守の対象物件の場合、ファイルを解放する
                If gcnDatabase.State = ConnectionState.Open Then
					' The folder's database is closed first so that its files are not held open
					' during the directory delete.
					gcnDatabase.Close()
					If gstrTargetKenDataSource = gcnDatabase.DataSource Then
						On Error Resume Next
						System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
						On Error GoTo 0
					End If
				End If

                ' The folder is sent to the recycle bin; only error dialogs are shown.
                My.Computer.FileSystem.DeleteDirectory(gIni.strDataFolder & "\" & Trim(L_W.KanriNo), FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)

                ' When an index exists, the deleted number's tblKenmei row is removed, so later
                ' listings do not show it.
                If My.Computer.FileSystem.FileExists(gIni.strDataFolder & "\EKenmeiDB.mdb") Then
                    OpenBukkenDB()
                    gcmdKen.CommandText = "delete from tblKenmei WHERE KanriNo=?"
                    gcmdKen.Parameters.Clear()
                    gcmdKen.Parameters.AddWithValue("KanriNo", Trim(L_W.KanriNo))
                    gcmdKen.ExecuteNonQuery()
                    gcmdKen.Parameters.Clear()

                    If gcnKenmeiDatabase.State = ConnectionState.Open Then
                        gcnKenmeiDatabase.Close()
                    End If
                End If

            End If

            ' Reached for every non-empty grid, except when a check above exits early or the
            ' delete is declined.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
	End Sub
    ''' <summary>
    ''' One-time initialisation, guarded by Tag: sets up the grid, restores the list option, lists
    ''' properties when the option is off, then sets the mode label.
    ''' </summary>
    Private Sub frmBukken_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        Dim intErrFlg As Short
        Dim strBuff As String

        ' Load sets Tag to "Initialize" and this handler clears it, so later activations, for
        ' example returning from another window, do nothing.
        If Tag <> "Initialize" Then Exit Sub

        '初期設定

        'flexBukkenの設定

        With flexBukken
            ' One header row plus one blank insertion row, and eight columns to match ItiranCol.
            .Rows.Count = 2
            .Cols.Count = 8
            .Rows.Fixed = 1
            .Cols.Fixed = 0

            .Item(0, 0) = "管理No"
            .Item(0, 1) = "件名"
            .Item(0, 2) = "更新日"
            .Item(0, 3) = "換気プラン名"
            .Item(0, 4) = "コメント"
            .Item(0, 5) = "Ver No."

            .SelectionMode = SelectionModeEnum.RowRange
            .FocusRect = FocusRectEnum.None
            .AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Columns

            .Cols.Item(0).WidthDisplay = 96
            .Cols.Item(1).WidthDisplay = 168
            .Cols.Item(2).WidthDisplay = 80
            .Cols.Item(3).WidthDisplay = 208
            .Cols.Item(4).WidthDisplay = 208
            .Cols.Item(5).WidthDisplay = 103
            ' Columns 6 and 7 are hidden by width 0 but still hold values that cmdOK_Click and the
            ' sort rely on.
            .Cols.Item(6).WidthDisplay = 0
            .Cols.Item(7).WidthDisplay = 0

        End With

        lblDataFolder.Text = "件名ﾃﾞｰﾀ保存先：" & gIni.strDataFolder

        '起動確認
        If gIni.intEcoMode = 1 And gIni.intCustomer = 0 And gIni.intEigyou = 0 Then 'ecoは必ず一覧表を出す
            ' In this settings combination the list option is forced on, overriding the saved
            ' value.
            gIni.intKenList = CheckState.Checked
        End If

        chkItiran.CheckState = gIni.intKenList
        intErrFlg = 0
        Tag = ""
        ' A checked list option means the form opens with an empty grid and waits for a search.
        If chkItiran.CheckState = 1 Then
        Else

            '件名DB(EKenmeiDB.mdb)の確認
            If Not My.Computer.FileSystem.FileExists(gIni.strDataFolder & "\EKenmeiDB.mdb") Then
                ' A missing index file is copied from the master folder under Resume Next, but
                ' this pass still uses the direct listing; the copied index is used from the next
                ' listing on.
                On Error Resume Next
                strBuff = gIni.strDataFolder & "\EKenmeiDB.mdb"
                If My.Computer.FileSystem.FileExists(strBuff) = False Then
                    My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\EKenmeiDB.mdb", gIni.strDataFolder & "\EKenmeiDB.mdb", True)
                End If
                On Error GoTo 0

                If ListBukken() = False Then
                    intErrFlg = 1
                End If
            Else
                ' OpenBukkenDB must run before ListBukkenNew, which queries through gcmdKen.
                OpenBukkenDB()
                If ListBukkenNew() = False Then
                    intErrFlg = 1
                End If
                If gcnKenmeiDatabase.State = ConnectionState.Open Then
                    gcnKenmeiDatabase.Close()
                End If

            End If

            ' The filters are cleared so that the follow-up search matches every folder.
            txtKanriNo.Text = ""
            txtKenName.Text = ""

            If (intErrFlg = 1) Then
            Else

                ' With the filters empty, this search rebuilds the full list through GetBukken or
                ' GetBukkenNew, which also syncs the index entries.
                Call cmdKensaku_Click(cmdKensaku, New System.EventArgs())

            End If
        End If

        lblMode.ForeColor = System.Drawing.Color.Black

        ' Only the label's text and colours change; the mode itself is acted on in cmdOK_Click
        ' through JobNo.
        Select Case strMode
            Case "修正"
                lblMode.Text = "修　　正"
                lblMode.BackColor = System.Drawing.Color.Cyan
            Case "ｺﾋﾟｰ修正"
                lblMode.Text = "ｺﾋﾟｰ修正"
                lblMode.BackColor = System.Drawing.Color.Lime
            Case "印刷"
                lblMode.Text = "印    刷"
                lblMode.BackColor = System.Drawing.Color.Yellow
            Case "削除"
                lblMode.Text = "物件削除"
                lblMode.BackColor = System.Drawing.Color.Red
                lblMode.ForeColor = System.Drawing.Color.White
        End Select

        If chkItiran.CheckState = 1 Then
            txtKanriNo.Focus()
        End If

        ' Cleared again so that the guard above stops any further runs.
        Tag = ""

    End Sub

    ''' <summary>
    ''' Marks the form as not yet initialised for the first Activated event.
    ''' </summary>
    Private Sub frmBukken_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Tag = "Initialize"
    End Sub
	''' <summary>
	''' If the index connection is open, it is only closed. Otherwise, when the grid has data rows,
	''' the master index is copied in if missing, opened through OpenBukkenDB and closed again.
	''' </summary>
	Public Sub UpdateKenmei()
		Dim strBuff As String

		If gcnKenmeiDatabase.State = ConnectionState.Open Then
			gcnKenmeiDatabase.Close()
		Else
			' With only the header row there is nothing to record, so no file work is done.
			If flexBukken.Rows.Count = 1 Then Exit Sub

			On Error Resume Next
			'KenmeiDBファイルがない場合はコピーする
			strBuff = gIni.strDataFolder & "\EKenmeiDB.mdb"
			' Under Resume Next a failed copy or open is ignored and the method still returns
			' normally.
			If My.Computer.FileSystem.FileExists(strBuff) = False Then
				My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\EKenmeiDB.mdb", gIni.strDataFolder & "\EKenmeiDB.mdb", True)
			End If
			OpenBukkenDB()
			If gcnKenmeiDatabase.State = ConnectionState.Open Then
				gcnKenmeiDatabase.Close()
			End If

			On Error GoTo 0
		End If
	End Sub
	''' <summary>
	''' Direct filtered search: a folder is listed when its name contains the typed number and its
	''' tblBukken Kenmei contains the typed name; an empty filter matches everything.
	''' </summary>
	Private Function GetBukken() As Boolean

		Dim strBuff As String
		Dim intStartPos As Integer
		Dim strKanri As String
		Dim strKenName As String

		'OLE DBの処理に変更 2017.01
		GetBukken = False
		Me.Cursor = Cursors.WaitCursor

		' Both filters are trimmed, so text made only of spaces counts as no filter.
		strKanri = Trim(txtKanriNo.Text)
		strKenName = Trim(txtKenName.Text)

		flexBukken.Rows.Count = 1
		flexBukken.Rows.Count = 2

		strBuff = Dir(gIni.strDataFolder & "\*", FileAttribute.Directory)
		Do Until strBuff = ""
			If strBuff <> "." And strBuff <> ".." Then
				'Get the file attributes.
				If (GetAttr(gIni.strDataFolder & "\" & strBuff) And FileAttribute.Directory) = FileAttribute.Directory Then   'フォルダーの処理
					' InStr returns 0 when the typed number is not part of the folder name; such
					' folders are skipped without opening their database.
					If strKanri <> "" And InStr(strBuff, strKanri) = 0 Then
					Else
						On Error Resume Next
						OpenKenDB(strBuff, gIni.strDataFolder)
						If Err.Number <> 0 Then
							GoTo GoNextKenmei   'エラーの場合は次の物件に行く
						End If
						On Error GoTo 0

						Dim intErrFlg As Short

						' Set to 1 when tblBukken is empty or the name does not match, so the
						' remaining tables are not read and no row is added.
						intErrFlg = 0

						gcmd.CommandText = "select * from tblBukken"
						gdbRD = gcmd.ExecuteReader()

						If Not gdbRD.HasRows Then
							intErrFlg = 1

						Else
							gdbRD.Read()

							' With Option Strict Off, a nonzero InStr position counts as a match.
							If strKenName = "" Or InStr(gdbRD("Kenmei").ToString, strKenName) Then
								intStartPos = flexBukken.Rows.Count - 1
								flexBukken.Rows.Count = flexBukken.Rows.Count + 1
								flexBukken.Item(intStartPos, 0) = " " & strBuff   '管理No設定(頭の部分を半角スペースで詰める)
								flexBukken.Item(intStartPos, 1) = " " & RTrim(gdbRD("Kenmei").ToString)    '件名設定
								flexBukken.Item(intStartPos, 2) = " " & gdbRD("EditDate").ToString   '更新日設定
							Else
								intErrFlg = 1
							End If
						End If
						gdbRD.Close()

						If intErrFlg = 0 Then
							gcmd.CommandText = "select * from tblPlan"
							gdbRD = gcmd.ExecuteReader()
							If Not gdbRD.HasRows Then
								flexBukken.Item(intStartPos, 3) = ""    '換気プラン設定
								flexBukken.Item(intStartPos, 6) = ""    '換気プランNo設定
							Else
								gdbRD.Read()
								flexBukken.Item(intStartPos, 3) = " " & gdbRD("PlanName").ToString   '換気プラン設定
								flexBukken.Item(intStartPos, 6) = " " & gdbRD("PlanNo").ToString   '換気プランNo設定
							End If
							gdbRD.Close()

							' Set only for rows that passed both filters.
							flexBukken.Item(intStartPos, 7) = intStartPos

							Dim strVer As String
							On Error Resume Next
							gcmd.CommandText = "select * from tblVer"
							gdbRD = gcmd.ExecuteReader()
							If Not gdbRD.HasRows Then
							Else
								gdbRD.Read()
								strVer = gdbRD("Ver").ToString   'Ver設定
								flexBukken.Item(intStartPos, 5) = " " & strVer   'Ver文字列
							End If
							gdbRD.Close()
							On Error GoTo 0

							'コメント
							If TblCheck_Comment("tblBukken3") Then
								gcmd.CommandText = "select * from tblBukken3"
								gdbRD = gcmd.ExecuteReader()
								If Not gdbRD.HasRows Then
									flexBukken.Item(intStartPos, 4) = ""
								Else
									gdbRD.Read()
									flexBukken.Item(intStartPos, 4) = " " & gdbRD("ken_Comment").ToString
								End If
								gdbRD.Close()
							Else
								flexBukken.Item(intStartPos, 4) = ""
							End If
						End If

						' The connection is closed whether or not the folder produced a row.
						If gcnDatabase.State = ConnectionState.Open Then
							gcnDatabase.Close()
							If gstrTargetKenDataSource = gcnDatabase.DataSource Then
								On Error Resume Next
								System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
								On Error GoTo 0
							End If
						End If
					End If
				End If
GoNextKenmei:
				On Error GoTo 0
			End If
			strBuff = Dir()
		Loop

		'一覧で最後に空白が作成されるため、行番号を減らして対処
		flexBukken.Rows.Count = flexBukken.Rows.Count - 1

		'ソート処理を入れる

		If flexBukken.Rows.Count = 1 Then
			' When nothing matched, focus returns to the number box for a new search.
			MsgBox("該当のデータはありません。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
			Me.Cursor = Cursors.Default
			txtKanriNo.Focus()
			Exit Function
		End If

		'表示データをソートする
		flexBukken.Row = 1

		'２ソートは更新日データでソート
		flexBukken.Cols.Item(CInt(ItiranCol.EditDate)).Sort = SortFlags.Descending
		flexBukken.Sort(SortFlags.UseColSort, CInt(ItiranCol.EditDate))
		mcintSortFlg3 = 0

		flexBukken.Col = 0
		flexBukken.Row = 1

		' Focus moves to the grid so that the first result can be chosen with the keyboard.
		flexBukken.Focus()

		'MDBの場合、対象の物件が開いている場合があるため
		If gcnDatabase.State = ConnectionState.Open Then
			gcnDatabase.Close()
			If gstrTargetKenDataSource = gcnDatabase.DataSource Then
				On Error Resume Next
				System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
				On Error GoTo 0
			End If
		End If


		Me.Cursor = Cursors.Default
		GetBukken = True

	End Function

    ''' <summary>
    ''' Index-backed filtered search. Indexed folders whose EFanPlan.mdb exists and whose Kenmei
    ''' matches are listed from tblKenmei, then refreshed from the folder database, writing any
    ''' changed Kenmei or EditDate back to the index. Unindexed folders that have the file are read
    ''' directly, as in GetBukken.
    ''' </summary>
    Private Function GetBukkenNew() As Boolean

        Dim strKanri As String
        Dim strKenName As String

        'OLE DBの処理に変更 2017.01
        Dim strDir As String
        Dim strBuff As String
        Dim dbFlg As Short
        Dim intStartPos As Integer

        strKanri = Trim(txtKanriNo.Text)
        strKenName = Trim(txtKenName.Text)
        GetBukkenNew = False
        Me.Cursor = Cursors.WaitCursor

        flexBukken.Rows.Count = 1
        flexBukken.Rows.Count = 2
        strDir = Dir(gIni.strDataFolder & "\*", FileAttribute.Directory)
        Do Until strDir = ""
            If strDir <> "." And strDir <> ".." Then
                'Get the file attributes.
                If (GetAttr(gIni.strDataFolder & "\" & strDir) And FileAttribute.Directory) = FileAttribute.Directory Then   'フォルダーの処理
                    strBuff = gIni.strDataFolder & "\" & strDir & "\EFanPlan.mdb"

                    ' The number filter is applied to the folder name before any database work.
                    If strKanri <> "" And InStr(strDir, strKanri) = 0 Then
                    Else
                        ' dbFlg: 0 not indexed, 1 listed from the index, 2 indexed but excluded by
                        ' the name filter or a missing EFanPlan.mdb.
                        dbFlg = 0
                        ' Reset for each folder, so the version step below runs only for a row
                        ' added in this iteration; row 0 is the header.
                        intStartPos = 0
                        gcmdKen.CommandText = "select * from tblKenmei WHERE KanriNo=?"
                        gcmdKen.Parameters.Clear()
                        gcmdKen.Parameters.AddWithValue("KanriNo", strDir)
                        On Error Resume Next

                        gdbRD = gcmdKen.ExecuteReader
                        gcmdKen.Parameters.Clear()
                        If Not gdbRD.HasRows Then
                        Else
                            gdbRD.Read()

                            ' An indexed folder that fails the name filter is excluded without
                            ' opening its database.
                            If strKenName <> "" And InStr(gdbRD("Kenmei").ToString, strKenName) = 0 Then
                                dbFlg = 2
                            Else
                                ' An index row whose database file is gone is excluded here;
                                ' ListBukkenNew removes such rows from the index.
                                If Not My.Computer.FileSystem.FileExists(gIni.strDataFolder & "\" & Trim(strDir) & "\EFanPlan.mdb") Then
                                    dbFlg = 2
                                Else
                                    intStartPos = flexBukken.Rows.Count - 1
                                    flexBukken.Rows.Count = flexBukken.Rows.Count + 1
                                    flexBukken.Item(intStartPos, 0) = " " & Trim(gdbRD("KanriNo").ToString)   '管理No設定(頭の部分を半角スペースで詰める)
                                    flexBukken.Item(intStartPos, 5) = " " & Trim(gdbRD("Ver").ToString)   'Ver設定(大文字小文字そのまま)
                                    flexBukken.Item(intStartPos, 1) = " " & RTrim(gdbRD("Kenmei").ToString)    '件名設定
                                    flexBukken.Item(intStartPos, 2) = " " & Trim(gdbRD("EditDate").ToString)   '更新日設定
                                    flexBukken.Item(intStartPos, 3) = " " & Trim(gdbRD("Plan").ToString)   '換気プラン設定
                                    flexBukken.Item(intStartPos, 6) = " " & Trim(gdbRD("PlanNo").ToString)   '換気プランNo設定
                                    flexBukken.Item(intStartPos, 7) = intStartPos
                                    dbFlg = 1
                                End If
                            End If
                        End If
                        gdbRD.Close()

                        ' Indexed and listed: the folder database is opened to overwrite the plan
                        ' cells and fill the comment, which the index does not hold.
                        If dbFlg = 1 Then
                            'DBが存在する場合（更新日が変わっている）場合は更新する
                            OpenKenDB(strDir, gIni.strDataFolder)

                            'DBの項目読込(tblPlan)
                            gcmd.CommandText = "select * from tblPlan"
                            gdbRD = gcmd.ExecuteReader()
                            If Not gdbRD.HasRows Then
                                flexBukken.Item(intStartPos, 3) = ""    '換気プラン設定
                                flexBukken.Item(intStartPos, 6) = ""    '換気プランNo設定
                            Else
                                gdbRD.Read()
                                flexBukken.Item(intStartPos, 3) = " " & gdbRD("PlanName").ToString   '換気プラン設定
                                flexBukken.Item(intStartPos, 6) = " " & gdbRD("PlanNo").ToString   '換気プランNo設定
                            End If
                            gdbRD.Close()

                            'コメント
                            If TblCheck_Comment("tblBukken3") Then
                                gcmd.CommandText = "select * from tblBukken3"
                                gdbRD = gcmd.ExecuteReader()
                                If Not gdbRD.HasRows Then
                                    flexBukken.Item(intStartPos, 4) = ""
                                Else
                                    gdbRD.Read()
                                    flexBukken.Item(intStartPos, 4) = " " & gdbRD("ken_Comment").ToString
                                End If
                                gdbRD.Close()
                            Else
                                flexBukken.Item(intStartPos, 4) = ""
                            End If

                            ' tblBukken is compared with the grid cells; any difference updates
                            ' both the cell and the tblKenmei row for this folder.
                            gcmd.CommandText = "select * from tblBukken"
                            gdbRD = gcmd.ExecuteReader()
                            If Not gdbRD.HasRows Then
                            Else
                                gdbRD.Read()

                                ' The cell already carries a leading space, so the database name
                                ' is given one before comparing.
                                If RTrim(flexBukken.Item(intStartPos, 1)) <> " " & RTrim(gdbRD("Kenmei").ToString) Then
                                    flexBukken.Item(intStartPos, 1) = " " & RTrim(gdbRD("Kenmei").ToString)    '件名設定
                                    ' An empty name is written to the index as a single space;
                                    ' only the KanriNo parameter is bound in that case.
                                    If Trim(gdbRD("Kenmei").ToString) = "" Then
                                        gcmdKen.CommandText = "Update tblKenmei SET Kenmei = ' ' WHERE KanriNo=?"
                                        gcmdKen.Parameters.Clear()
                                    Else
                                        gcmdKen.CommandText = "Update tblKenmei SET Kenmei = ? WHERE KanriNo=?"
                                        gcmdKen.Parameters.Clear()
                                        gcmdKen.Parameters.AddWithValue("Kenmei", RTrim(gdbRD("Kenmei").ToString))
                                    End If
                                    gcmdKen.Parameters.AddWithValue("KanriNo", strDir)
                                    gcmdKen.ExecuteNonQuery()
                                    gcmdKen.Parameters.Clear()
                                End If

                                ' Leading spaces are trimmed from both sides, so a difference in
                                ' padding alone triggers no update.
                                If Trim(flexBukken.Item(intStartPos, 2)) <> Trim(gdbRD("EditDate").ToString) Then
                                    flexBukken.Item(intStartPos, 2) = " " & Trim(gdbRD("EditDate").ToString)   '更新日設定
                                    gcmdKen.CommandText = "Update tblKenmei SET EditDate = ? WHERE KanriNo=?"
                                    gcmdKen.Parameters.Clear()
                                    gcmdKen.Parameters.AddWithValue("EditDate", Trim(gdbRD("EditDate").ToString))
                                    gcmdKen.Parameters.AddWithValue("KanriNo", strDir)
                                    gcmdKen.ExecuteNonQuery()
                                    gcmdKen.Parameters.Clear()
                                End If
                            End If
                            gdbRD.Close()
                        End If

                        ' Not indexed: the folder is read directly only when EFanPlan.mdb exists;
                        ' otherwise it is skipped.
                        If dbFlg = 0 Then
                            If My.Computer.FileSystem.FileExists(gIni.strDataFolder & "\" & Trim(strDir) & "\EFanPlan.mdb") Then
                                'EFantPlanが存在するけど、EKenDBには存在しない場合
                                Dim intErrFlg As Short
                                On Error Resume Next
                                OpenKenDB(strDir, gIni.strDataFolder)
                                If Err.Number <> 0 Then
                                    GoTo GoNextKenmei   'エラーの場合は次の物件に行く
                                End If
                                On Error GoTo 0

                                intErrFlg = 0

                                gcmd.CommandText = "select * from tblBukken"
                                gdbRD = gcmd.ExecuteReader()

                                If Not gdbRD.HasRows Then
                                    intErrFlg = 1
                                Else
                                    gdbRD.Read()

                                    ' A nonzero InStr result counts as a name match, as in
                                    ' GetBukken.
                                    If strKenName = "" Or InStr(gdbRD("Kenmei").ToString, strKenName) Then
                                        intStartPos = flexBukken.Rows.Count - 1
                                        flexBukken.Rows.Count = flexBukken.Rows.Count + 1
                                        flexBukken.Item(intStartPos, 0) = " " & strDir   '管理No設定(頭の部分を半角スペースで詰める)
                                        flexBukken.Item(intStartPos, 1) = " " & RTrim(gdbRD("Kenmei").ToString)    '件名設定
                                        flexBukken.Item(intStartPos, 2) = " " & gdbRD("EditDate").ToString   '更新日設定
                                    Else
                                        intErrFlg = 1
                                    End If
                                End If
                                gdbRD.Close()

                                If intErrFlg = 0 Then
                                    gcmd.CommandText = "select * from tblPlan"
                                    gdbRD = gcmd.ExecuteReader()
                                    If Not gdbRD.HasRows Then
                                        flexBukken.Item(intStartPos, 3) = ""    '換気プラン設定
                                        flexBukken.Item(intStartPos, 6) = ""    '換気プランNo設定
                                    Else
                                        gdbRD.Read()
                                        flexBukken.Item(intStartPos, 3) = " " & gdbRD("PlanName").ToString   '換気プラン設定
                                        flexBukken.Item(intStartPos, 6) = " " & gdbRD("PlanNo").ToString   '換気プランNo設定
                                    End If
                                    gdbRD.Close()

                                    flexBukken.Item(intStartPos, 7) = intStartPos

                                    'コメント
                                    If TblCheck_Comment("tblBukken3") Then
                                        gcmd.CommandText = "select * from tblBukken3"
                                        gdbRD = gcmd.ExecuteReader()
                                        If Not gdbRD.HasRows Then
                                            flexBukken.Item(intStartPos, 4) = ""
                                        Else
                                            gdbRD.Read()
                                            flexBukken.Item(intStartPos, 4) = " " & gdbRD("ken_Comment").ToString
                                        End If
                                        gdbRD.Close()
                                    Else
                                        flexBukken.Item(intStartPos, 4) = ""
                                    End If
                                End If
                            Else
                                ' A folder without a database file is skipped.
                                GoTo GoNextKenmei
                            End If
                        End If
                        ' A row whose version cell is still blank after the steps above has the
                        ' version read from the folder's tblVer under Resume Next. For an index
                        ' row, this happens when the index's Ver field was empty.
                        If intStartPos > 0 AndAlso Trim(flexBukken.Item(intStartPos, 5)) = "" Then
                            On Error Resume Next
                            OpenKenDB(strDir, gIni.strDataFolder)
                            'VerNo設定
                            Dim strVer As String
                            gcmd.CommandText = "select * from tblVer"
                            gdbRD = gcmd.ExecuteReader()
                            If Not gdbRD.HasRows Then
                            Else
                                gdbRD.Read()
                                strVer = gdbRD("Ver").ToString   'Ver設定
                                flexBukken.Item(intStartPos, 5) = " " & strVer   'Ver文字列
                            End If
                            gdbRD.Close()
                            On Error GoTo 0
                        End If
                        ' Each folder's connection is closed before the next Dir(), with the same
                        ' timestamp restore.
                        If gcnDatabase.State = ConnectionState.Open Then
                            gcnDatabase.Close()
                            If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                                On Error Resume Next
                                System.IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                                On Error GoTo 0
                            End If
                        End If
                    End If
                End If

GoNextKenmei:
                On Error GoTo 0
            End If

            strDir = Dir()
        Loop
        '一覧で最後に空白が作成されるため、行番号を減らして対処
        flexBukken.Rows.Count = flexBukken.Rows.Count - 1

        'ソート処理を入れる

        If flexBukken.Rows.Count = 1 Then
            ' When nothing matched, focus returns to the number box; both connections are left to
            ' the caller to close.
            MsgBox("該当のデータはありません。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            txtKanriNo.Focus()
            Me.Cursor = Cursors.Default
            Exit Function
        End If

        '表示データをソートする
        flexBukken.Row = 1

        '２ソートは更新日データでソート
        flexBukken.Cols.Item(CInt(ItiranCol.EditDate)).Sort = SortFlags.Descending
        flexBukken.Sort(SortFlags.UseColSort, CInt(ItiranCol.EditDate))
        mcintSortFlg3 = 0

        flexBukken.Col = 0
        flexBukken.Row = 1

        flexBukken.Focus()

        Me.Cursor = Cursors.Default
        ' The result is set before the final closes, which run on every successful return.
        GetBukkenNew = True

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

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Enter runs the search and Down moves to the name box.
    ''' </summary>
    Private Sub txtKanriNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtKanriNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Holds the modifier bits of KeyData; the keys handled below do not depend on it.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                cmdKensaku.PerformClick()
            Case System.Windows.Forms.Keys.Down
                Call txtKenName.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter runs the search, Down moves to the search button and Up returns to the number box.
    ''' </summary>
    Private Sub txtKenName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtKenName.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                cmdKensaku.PerformClick()
            Case System.Windows.Forms.Keys.Down
                Call cmdKensaku.Focus()
            Case System.Windows.Forms.Keys.Up
                Call txtKanriNo.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Clears both filters without reloading the grid; the next search then matches every folder.
    ''' </summary>
    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click
        txtKanriNo.Text = ""
        txtKenName.Text = ""
        txtKanriNo.Focus()
    End Sub
End Class
