' Collects a new management number for a project data folder and hands it back to the caller
' through the public fields once the dialog closes with OK. In ECO mode (intEcoMode 1, intCustomer
' 0, intEigyou 0), Enter in the number box runs cmdNots_Click, which scans the gMesc.strEcoIn
' folder for kenki_/kenki2_ files whose names contain the number and lists them in flexNotes.
' Selecting a row makes flexNotes_RowColChange read that file's fields into the labels and its
' path into txtFileName. cmdOK_Click validates the number against the data folder before closing.
' Load sets Tag to "Initialize" so Activated lays the form out once, and the grid handler ignores
' events until that setup has finished.
Option Strict Off
Option Explicit On
Friend Class frmBukkenNew
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The caller reads this after an OK result; cmdOK_Click sets it to the trimmed number, and
	''' cmdItiran_Click sets it to frmBukken's number.
	''' </summary>
	Public strKanriNo As String
	''' <summary>
	''' Full path of the info file chosen in the grid, taken from txtFileName; empty when no row was
	''' loaded.
	''' </summary>
	Public strFileName As String
	''' <summary>
	''' FileFlg of the selected grid row in ECO mode (1 for a kenki2_ file, 0 for a kenki_ file),
	''' otherwise always 0.
	''' </summary>
	Public intUTF8 As Short
	
	''' <summary>
	''' Column indexes of flexNotes; FileFlg decides whether RowColChange reads the file as
	''' Shift_JIS (0) or UTF-8 (1).
	''' </summary>
	Private Enum ItiranCol As Integer
		KanriNo
		Syubetu
		FileName
		FileFlg
	End Enum
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
	
	''' <summary>
	''' Lets the user pick a different data folder, writing it straight into gIni.strDataFolder; the
	''' label is refreshed only when the path actually changed.
	''' </summary>
	Private Sub cmdData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdData.Click
		Dim s As System.Windows.Forms.FolderBrowserDialog
		On Error GoTo Err_cmdData_Click

		Dim strDir As String

		strDir = gIni.strDataFolder


           s = New System.Windows.Forms.FolderBrowserDialog
           With s
               .SelectedPath = gIni.strDataFolder
               .ShowNewFolderButton = False
               .Description = "物件データ保存先フォルダを選択して下さい。"
               If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                   gIni.strDataFolder = .SelectedPath
               End If
           End With

		If strDir <> gIni.strDataFolder Then
			lblDataFolder.Text = "件名ﾃﾞｰﾀ保存先：" & gIni.strDataFolder
		End If
		
		s = Nothing
		
		txtKanriNo.Focus()
		
		On Error GoTo 0
		Exit Sub
		
Err_cmdData_Click: 
		' ErrMsg decides whether to continue at the next statement or just leave the handler.
		If ErrMsg(Err.Number, "cmdData_Click") Then
			On Error GoTo 0
			Resume Next
		End If
		On Error GoTo 0
	End Sub
	
	Private Sub cmdNots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNots.Click
		Dim strf As String
		Dim i As Short
		Dim intRow As Short
		
		intRow = 0
		
		''~~~15.02.13 flexNotesのRow.Countを初期化
		flexNotes.Rows.Count = 1
		
		intRow = flexNotes.Rows.Count - 1
		
		lblNots_0.Text = ""
		lblNots_1.Text = ""
		
		If Trim(txtKanriNo.Text) = "" Then
			MsgBox("管理Noが入力されていません。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
			txtKanriNo.Focus()
		Else
			
			If Trim(gMesc.strEcoIn) = "" Then
				MsgBox("Notes物件情報読込先が設定されていません。" & vbCrLf & "補助機能－環境設定で「Notes物件情報読込先」を設定して下さい。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
			Else
				If Not My.Computer.FileSystem.DirectoryExists(gMesc.strEcoIn) Then
					My.Computer.FileSystem.CreateDirectory(gMesc.strEcoIn)
				End If
				'ファイルの存在チェック
				i = 0
				' Dir with a pattern starts the enumeration, and each later Dir() call returns the
				' next name until it returns an empty string.
				strf = Dir(gMesc.strEcoIn & "\*")
				
				Do While strf <> ""
					
                       Dim s As String = strf.ToLower
                       Dim u As String = strf.ToUpper
                       ' A name matches when the number's first 10 bytes, trimmed, occur at index
                       ' 6 or later in the lower- or upper-cased name, so a number typed in all
                       ' lower or all upper case is found. Example: number ABC123 matches
                       ' kenki_abc123.csv, because KENKI_ABC123.CSV contains ABC123 at index 6.
                       If s.Length >= 6 AndAlso _
                           (s.IndexOf(Trim(AnsiLeftB(txtKanriNo.Text, 10)), 6) > 0 OrElse _
                           u.IndexOf(Trim(AnsiLeftB(txtKanriNo.Text, 10)), 6) > 0) Then

                           If AnsiLeftB(s, 7) = "kenki2_" Then
                               flexNotes.Rows.Count += 1
                               intRow = flexNotes.Rows.Count - 1
                               ' Strips the 7-character prefix and a 4-character extension:
                               ' KENKI2_ABC123.CSV (17 chars) gives Substring(7, 6) = ABC123.
                               flexNotes.Item(intRow, 0) = u.Substring(7, u.Length - 11)
                               flexNotes.Item(intRow, 1) = "Salesforce"
                               flexNotes.Item(intRow, 2) = strf
                               flexNotes.Item(intRow, 3) = 1
                           ElseIf AnsiLeftB(s, 6) = "kenki_" Then
                               flexNotes.Rows.Count += 1
                               intRow = flexNotes.Rows.Count - 1
                               ' Strips the 6-character prefix and the extension: KENKI_ABC123.CSV
                               ' (16 chars) gives Substring(6, 6) = ABC123.
                               flexNotes.Item(intRow, 0) = u.Substring(6, u.Length - 10)
                               flexNotes.Item(intRow, 1) = "Notes"
                               flexNotes.Item(intRow, 2) = strf
                               flexNotes.Item(intRow, 3) = 0
                           End If
                       End If

                       strf = Dir()
                   Loop

                   ' One row means only the header is left, so nothing matched and OK stays
                   ' disabled.
                   If flexNotes.Rows.Count = 1 Then
                       lblNotsMes.ForeColor = System.Drawing.Color.Red
                       lblNotsMes.Text = "読込に失敗しました。"
                       cmdOK.Enabled = False
                   Else
                       lblNotsMes.ForeColor = System.Drawing.Color.Blue
                       lblNotsMes.Text = "情報は無事読みこめました。"
                       ' Moving to the header row and back forces a row change, so RowColChange
                       ' loads row 1 even when row 1 was already current.
                       flexNotes.Row = 0
                       flexNotes.Row = 1
                       cmdOK.Enabled = True
                       flexNotes.Focus()
                   End If
               End If

           End If
       End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim s As String
		Dim strbuk As String
		
		' In ECO mode the number comes from the selected grid row, but the typed text is kept if
		' it is longer than the row's value.
		If (gIni.intEcoMode = 1 And gIni.intCustomer = 0 And gIni.intEigyou = 0) Then
			s = txtKanriNo.Text
			If flexNotes.Row > 0 Then
				txtKanriNo.Text = flexNotes.Item(flexNotes.Row, ItiranCol.KanriNo)
			End If
			If Len(s) > Len(txtKanriNo.Text) Then
				txtKanriNo.Text = s
			End If
		End If
		
		If Len(Trim(txtKanriNo.Text)) = 0 Then
			MsgBox("必須項目です。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
			txtKanriNo.Focus()
			Exit Sub
		End If
		If Not chkKanriNo(txtKanriNo.Text) Then
			s = "新管理No「 " & Trim(txtKanriNo.Text) & " 」に使用できない文字が含まれています。" & vbCrLf & _
				"　　（「\」「/」「:」「.」「;」「*」「?」「""」「<」「>」「|」は使用できません）"
			MsgBox(s, MsgBoxStyle.Information, My.Application.Info.Title)
			txtKanriNo.Focus()
			Exit Sub
		End If
		
           ' An existing folder is a conflict only if it holds EFanPlan.mdb with rows in
           ' tblBukken; an empty database is deleted so the number can be reused.
           If Dir(gIni.strDataFolder & "\" & Trim(txtKanriNo.Text), FileAttribute.Directory) <> "" Then
               Dim strdb As String = gIni.strDataFolder & "\" & Trim(txtKanriNo.Text) & "\EFanPlan.mdb"
               If Dir(strdb, FileAttribute.Normal) <> "" Then
                   strbuk = Trim(txtKanriNo.Text)
                   basCommon.OpenKenDB(strbuk, gIni.strDataFolder)
                   gcmd.CommandText = "select * from tblBukken"
                   gdbRD = gcmd.ExecuteReader

                   If gdbRD.HasRows = False Then
                       '"空のデータベースです。ファイルを削除する。"
                       gdbRD.Close()
                       ' The reader, command and connection must all be closed before the database
                       ' file can be deleted or the folder time restored.
                       gcmd.Dispose()
                       gcnDatabase.Close()

                       If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                           ''フォルダの最終更新日付をデータベースロック中に変わった場合は元に返す
                           On Error Resume Next
                           IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                           On Error GoTo 0
                       End If

                       ' A failed delete is ignored and the dialog carries on as if the number
                       ' were free.
                       On Error Resume Next
                       Kill(strdb)
                       On Error GoTo 0
                   Else
                       '"データベースは既に存在する"
                       gdbRD.Close()
                       gcmd.Dispose()
                       gcnDatabase.Close()

                       If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                           ''フォルダの最終更新日付をデータベースロック中に変わった場合は元に返す
                           On Error Resume Next
                           IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                           On Error GoTo 0
                       End If

                       MsgBox("[" & Trim(txtKanriNo.Text) & "] は 既に存在します。", MsgBoxStyle.Exclamation, Me.Text)

                       txtKanriNo.Focus()
                       Exit Sub
                   End If
               End If

           End If

           ' The byte-length limit is checked only after the existence check, so an over-long
           ' number that names an existing project is reported as existing first.
           If AnsiLenB(txtKanriNo.Text) > 20 Then
               MsgBox("管理Noが長すぎます。", MsgBoxStyle.Exclamation, Me.Text)
               txtKanriNo.Focus()
               Exit Sub
           End If

           strKanriNo = Trim(txtKanriNo.Text)
           strFileName = Trim(txtFileName.Text)
           If (gIni.intEcoMode = 1 And gIni.intCustomer = 0 And gIni.intEigyou = 0) Then
               ' Uses the current grid row; CIntSafty converts the cell value to the integer flag.
               intUTF8 = CIntSafty(flexNotes.Item(flexNotes.Row, ItiranCol.FileFlg))
           Else
               intUTF8 = 0
           End If

           Me.DialogResult = System.Windows.Forms.DialogResult.OK
           Me.Close()
       End Sub
	
	Private Sub frmBukkenNew_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
           ' Tag is cleared at the end of this block, so the layout and grid setup run only on the
           ' first activation after Load.
           If Me.Tag = "Initialize" Then
               cmdItiran.Visible = False

               'ＥＣＯ読込モードでは「物件情報」を必須にする。
               If (gIni.intEcoMode = 1 And gIni.intCustomer = 0 And gIni.intEigyou = 0) Then
                   lblNotsMes.Text = ""
                   cmdOK.Enabled = False

               Else
                   ' Outside ECO mode the Notes controls are hidden and the form is shrunk to the
                   ' number box and buttons, and OK is enabled without a file.
                   fraNots.Visible = False
                   cmdNots.Visible = False
                   cmdData.Visible = False
                   Me.Width = 307
                   Me.Height = 118
                   cmdOK.Top = 56
                   cmdOK.Left = 120
                   cmdCancel.Top = 56
                   cmdCancel.Left = 213
                   lblStatic_0.Top = 21
                   txtKanriNo.Top = 20
                   cmdOK.Enabled = True
                   cmdItiran.Top = 56
                   cmdItiran.Left = lblStatic_0.Left
               End If

               With flexNotes
                   .Rows.Count = 1
                   .Cols.Count = 4
                   .Rows.Fixed = 1
                   .Cols.Fixed = 0
                   .Item(0, ItiranCol.KanriNo) = "　管理No" ''16.07.14
                   .Item(0, ItiranCol.Syubetu) = "　種別" ''16.07.14
                   .Item(0, ItiranCol.FileName) = "ﾌｧｲﾙ名"
                   .Item(0, ItiranCol.FileFlg) = "Flg"
                   .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
                   .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
                   .AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Columns
                   .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
                   .Cols(0).WidthDisplay = 100
                   .Cols(1).WidthDisplay = 70
                   ' The file name and flag columns get zero width; they stay in the grid because
                   ' RowColChange and cmdOK_Click read them by index.
                   .Cols(2).WidthDisplay = 0
                   .Cols(3).WidthDisplay = 0
               End With

               txtKanriNo.Text = ""

               lblDataFolder.Text = "件名ﾃﾞｰﾀ保存先：" & gIni.strDataFolder

               Me.Tag = ""

           End If
       End Sub

       Private Sub frmBukkenNew_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
           Me.Tag = "Initialize"
       End Sub

       Private Sub txtKanriNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtKanriNo.Enter
           SelectText(txtKanriNo)
       End Sub

       Private Sub txtKanriNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtKanriNo.KeyDown
           Dim KeyCode As Short = eventArgs.KeyCode
           Dim Shift As Short = eventArgs.KeyData \ &H10000
           ' Enter runs the file search in ECO mode, where a file is required, and otherwise
           ' confirms straight away.
           If KeyCode = System.Windows.Forms.Keys.Return Then

               'ＥＣＯ読込モードでは「物件情報」を必須にする。
               If (gIni.intEcoMode = 1 And gIni.intCustomer = 0 And gIni.intEigyou = 0) Then
                   cmdNots_Click(cmdNots, New System.EventArgs())
               Else
                   cmdOK_Click(cmdOK, New System.EventArgs())
               End If

           End If
       End Sub

       ''' <summary>
       ''' Empty handler; clicking the label does nothing.
       ''' </summary>
       Private Sub _lblStatic_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStatic_2.Click

       End Sub

       ''' <summary>
       ''' Picks an existing project in frmBukken's "修正" mode instead of creating a new one.
       ''' </summary>
       Private Sub cmdItiran_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItiran.Click
           frmBukken.strMode = "修正"
           Dim DR As DialogResult = frmBukken.ShowDialog(Me)
           ' Copied before the cancel check, so strKanriNo takes frmBukken's value even when that
           ' dialog was cancelled.
           strKanriNo = frmBukken.strKanriNo
           frmBukken.Dispose()
           If DR = DialogResult.Cancel Then
               txtKanriNo.Focus()
           Else

               ' On a confirmed choice this form closes with OK, and JobNo 2 is set in L_W.
               L_W.JobNo = 2

               Me.DialogResult = System.Windows.Forms.DialogResult.OK
               Me.Close()

           End If
       End Sub

       Private Sub flexNotes_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flexNotes.RowColChange

           Dim s As String
           Dim Str As String
           Dim strf As String
           Dim strField As String
           Dim intFF As Short
           Dim intField As Short
           Dim i As Short
           Dim j As Short

           i = 0
           j = 0

           ' Grid setup in Activated changes rows and columns, and those events must not try to
           ' load a file.
           If Me.Tag = "Initialize" Then Exit Sub

           ' Row 0 is the fixed header row and holds no file.
           If flexNotes.Row < 1 Then Exit Sub

           i = flexNotes.Row

           If Trim(Trim(flexNotes.Item(i, ItiranCol.FileName))) = "" Then
               Exit Sub
           End If

           s = gMesc.strEcoIn & "\" & Trim(flexNotes.Item(i, ItiranCol.FileName))

           ' FileFlg selects the decoder: 0 reads Shift_JIS through a StreamReader, and 1 reads
           ' UTF-8 through an ADODB.Stream.
           j = flexNotes.Item(i, ItiranCol.FileFlg)

           Select Case j

               Case 0
                   '版－２０１１．０２までの読み込みルーティン
                   intFF = FreeFile()
                   ' The Notes file is Shift_JIS text. FileShare.None keeps other processes from
                   ' opening the file while it is read.
                   Dim srNots As New System.IO.StreamReader(New System.IO.FileStream(s, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None), System.Text.Encoding.GetEncoding("Shift_JIS"))
                   Str = ""
                   strf = ""
                   ' Lines are joined without separators, so the comma fields are counted across
                   ' the whole file as one string.
                   Do Until srNots.EndOfStream
                       Str = srNots.ReadLine()
                       strf = strf & Str
                   Loop
                   srNots.Close()

                   ' Walks the comma fields in order, putting field 2 into lblNots_1 and field 29
                   ' into lblNots_0; the loop ends only on reaching field 29. GetField with a
                   ' double quote as separator takes the second quote-delimited piece, the text
                   ' inside the first pair of quotes.
                   intField = 1
                   Do
                       strField = GetField(strf, intField, ",")
                       Select Case intField
                           Case 29 ''２９
                               strField = GetField(strField, 2, """")
                               lblNots_0.Text = strField
                               Exit Do
                           Case 2 ''１
                               strField = GetField(strField, 2, """")
                               lblNots_1.Text = strField

                       End Select
                       intField = intField + 1
                   Loop

               Case 1

                   Dim strl As String
                   strl = ""
                   Str = ""
                   strf = ""

                   ' ADODB.Stream is late-bound, so the Charset, Open, LoadFromFile and ReadText
                   ' calls resolve only at run time.
                   Dim objStream As Object = CreateObject("ADODB.Stream")
                   objStream.Charset = "UTF-8"
                   objStream.Open()
                   objStream.LoadFromFile(s)

                   Do Until objStream.EOS
                       ' ReadText(-1) reads all remaining text, so this loop normally runs once.
                       Str = objStream.ReadText(-1)
                       strf = strf & Str
                   Loop

                   objStream.Close()
                   objStream = Nothing

                   ' Same field walk as the Shift_JIS branch, run on the UTF-8 text.
                   intField = 1
                   Do
                       strField = GetField(strf, intField, ",")
                       Select Case intField
                           Case 29 ''２９
                               strField = GetField(strField, 2, """")
                               lblNots_0.Text = strField
                               Exit Do
                           Case 2 ''１
                               strField = GetField(strField, 2, """")
                               lblNots_1.Text = strField

                       End Select
                       intField = intField + 1
                   Loop

           End Select

           ' cmdOK_Click returns this path as strFileName; it is set even when the row's flag
           ' matches neither case.
           txtFileName.Text = s

       End Sub
End Class
