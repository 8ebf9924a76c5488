' Drives the opening screens. InitiailizeControl lays out the start controls, and DisplayPage uses
' L_W.PhaseNo to switch between the initial-settings page (0) and the processing menu (1).
' Entering the menu runs ProcessPageInStart. It requires the licence document to be accepted,
' shows the usage expiry, and checks for a newer update unless mintInfoSw is already set.
' ProcessPageOutStart runs after a menu choice. It branches on L_W.JobNo to pick a property record
' through a dialog and prepare work data, and returns True only when the caller may go on to the
' next step.
Imports System.Globalization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "ページ表示"
    ''' <summary>
    ''' Sets the fixed layout and initial state of the start-page controls and opens the master
    ''' database via OpenMstDB, showing a wait cursor until done.
    ''' </summary>
    Private Sub InitiailizeControl()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        KeyPreview = True

        With picPageSyoki
            .TabStop = False
            .Dock = DockStyle.Fill
        End With

        cmdDataIn.Visible = False

        panSyoki.Location = New Point(245, 200)
        gboxMenu.Location = New Point(120, 151)
        gboxKigen.Location = New Point(80, 160)

        panDoc.BorderStyle = BorderStyle.None

        ' Places the manual notice 3 pixels below the bottom edge of the menu group box,
        ' left-aligned with it; it stays hidden until phase 1.
        lblAcro.Top = gboxMenu.Top + gboxMenu.Height + 3
        lblAcro.Left = gboxMenu.Left
        lblAcro.Visible = False
        lblAcro.Text = "※マニュアル表示にはAcrobat Readerが必要です。"

        ' The version is built as Major.Minor.Revision with the minor part zero-padded to two
        ' digits, so version 3.5.2 displays as "3.05.2".
        lblTytle_0.Text = "V-upⅢ いい換気プラン　Ver." & My.Application.Info.Version.Major & "." & Format(My.Application.Info.Version.Minor, "00") & "." & My.Application.Info.Version.Revision
        OpenMstDB()

        lblWeb_0.Text = "https://www.vendor.example/hvac/pes/"
        lblWeb_1.Text = "https://sumai.vendor.example/air/kanki/119/"

        ' Input limits for the initial-settings text boxes: the first (company name, per the
        ' status text) takes up to 25 characters, the second up to 10.
        With txtSyoki_0
            .MaxLength = 25
            .Text = ""
        End With
        With txtSyoki_1
            .MaxLength = 10
            .Text = ""
        End With

        With cmdEULA
            .Visible = False
            ' Puts the licence button 5 pixels below panSyoki, right-aligned with it; for example
            ' a 300-wide, 150-high panel at (245,200) and a 75-wide button give Top 355 and Left
            ' 470.
            .Top = panSyoki.Top + panSyoki.Height + 5
            .Left = panSyoki.Left + panSyoki.Width - cmdEULA.Width
            .TabStop = False
        End With
        With cmdSP_Init
            .Visible = False
        End With
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the page for the current phase: it first hides every control the two phases share,
    ''' then shows the ones the phase needs, then runs that phase's page logic and finally SetVerNo.
    ''' </summary>
    Public Sub DisplayPage()
        picPageSyoki.Visible = False
        cmdHelp_0.Visible = False
        cmdHelp_1.Visible = False
        cmdHelp_3.Visible = False
        panDoc.Visible = False
        gboxKigen.Visible = False
        cmdEULA.Visible = False

        ' Any phase other than 0 or 1 leaves the shared controls hidden and runs no page logic.
        Select Case L_W.PhaseNo
            Case 0
                picPageSyoki.Visible = True
                picPageSyoki.BringToFront()
                panSyoki.Visible = True
                gboxMenu.Visible = False
                lblAcro.Visible = False
                lblKigen.Visible = False
                cmdExit.Text = "終了"
                cmdNext.Visible = True
                cmdExit1.Visible = False
                cmdEULA.Visible = True
            Case 1
                picPageSyoki.Visible = True
                picPageSyoki.BringToFront()
                panSyoki.Visible = False
                gboxMenu.Visible = True
                lblAcro.Visible = True
                cmdExit.Text = "戻る"
                cmdNext.Visible = False
                cmdExit1.Location = cmdNext.Location
                cmdExit1.Text = "終了"
                cmdExit1.Visible = True
                cmdHelp_0.Visible = True
                cmdHelp_1.Visible = True
                cmdHelp_3.Visible = True
                panDoc.Visible = True

                ' Returning to the menu closes the working database. If it was opened from the
                ' target data source, the folder's last-write time is put back to the stored
                ' gdtKenFolderUpdate value, with any error ignored.
                If gcnDatabase.State = ConnectionState.Open Then
                    gcnDatabase.Close()
                    If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                        On Error Resume Next
                        IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                        On Error GoTo 0
                    End If
                End If
        End Select

        Select Case L_W.PhaseNo
            Case 0
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Text = My.Application.Info.Title & " - 初期設定"

                stbMain.Items(0).Text = "【初期設定】　会社名を登録して下さい。"

                ' The cursor is reset only after ProcessPageInSyoki returns, so the wait cursor
                ' covers its work before focus moves to the first text box.
                ProcessPageInSyoki()

                Me.Cursor = System.Windows.Forms.Cursors.Default


                With txtSyoki_0
                    .Focus()
                    Call SelectText(txtSyoki_0)
                End With
            Case 1
                Me.Text = My.Application.Info.Title & " - 処理メニュー"

                stbMain.Items(0).Text = "【処理メニュー】　処理を選択して下さい。"

                ProcessPageInStart()

                Me.Cursor = System.Windows.Forms.Cursors.Default

                cmdSyori_0.Focus()
        End Select

        SetVerNo()
    End Sub
#End Region

#Region "最初のページ"
    ''' <summary>
    ''' Returns False when the licence document is missing or declined (the form is then closed).
    ''' Otherwise it returns True, after showing either the expiry notice or the menu and optionally
    ''' running the update check.
    ''' </summary>
    Public Function ProcessPageInStart() As Boolean
        ProcessPageInStart = False

        Dim strToday As String
        Dim strKigen As String

        ProcessPageInStart = False

        Dim strPathEULA As String
        Dim strDateEULA As String
        Dim myCI As CultureInfo
        strPathEULA = gIni.strDocFolder & "\EULA.VDE3"
        strDateEULA = ""
        ' The licence document's last-write date is its version. It is formatted in Japanese
        ' culture with the Gregorian calendar so the yyyy/MM/dd string compares correctly as text
        ' against the date stored in settings.
        If (My.Computer.FileSystem.FileExists(strPathEULA) = False) Then
            MsgBox("使用許諾文書が存在しません。", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "使用許諾")
            Me.Close()
            Exit Function
        Else
            '使用許諾文書の更新日付取得
            Dim ddd As DateTime = IO.File.GetLastWriteTime(strPathEULA)
            strDateEULA = Format(ddd, "yyyy/MM/dd")

            myCI = CultureInfo.CreateSpecificCulture("ja-JP")
            myCI.DateTimeFormat.Calendar = New GregorianCalendar()
            strDateEULA = String.Format(myCI, "{0:yyyy/MM/dd}", ddd)

            Dim FlagEULA As Short
            FlagEULA = 0

            '前回と異なればEULA表示する
            If (gIni.strEULA = "") Then
                FlagEULA = 1
            Else
                If (gIni.strEULA < strDateEULA) Then
                    FlagEULA = 1
                End If
            End If

            If (FlagEULA = 1) Then
                Dim strPath As String
                strPath = ""

                frmEULA.mintMode = 1
                ' Cancelling clears the stored acceptance date and saves it, so the dialog appears
                ' again on the next start, then closes the main form.
                If (frmEULA.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
                    frmEULA.Dispose()
                    gIni.strEULA = ""
                    gIni.WriteSettings()
                    Me.Close()
                    Exit Function
                End If

                ' The document date is saved only after acceptance, so an equal date on later
                ' starts skips the dialog.
                gIni.strEULA = strDateEULA
                gIni.WriteSettings()

                frmEULA.Dispose()
            End If
        End If

        strToday = Format(Today, "yyyyMMdd")
        strToday = String.Format(myCI, "{0:yyyyMMdd}", Today)

        Call EcoSet(0)

        ' Both dates are zero-padded yyyyMMdd strings, so plain string comparison matches date
        ' order; for example month 3 becomes "03" and sorts before "11".
        strKigen = Format(Eco_W.Dyy, "0000") & Format(Eco_W.Dmm, "00") & Format(Eco_W.Ddd, "00")

        lblKigen.Text = "本ソフトウェアの使用期限：" & Format(Eco_W.Dyy, "0000") & "年" & Format(Eco_W.Dmm, "00") & "月" & Format(Eco_W.Ddd, "00") & "日"
        lblKigen.Visible = True

        ' After the expiry date, only the expiry group box is shown and the menu is hidden, so no
        ' job can be chosen.
        If strToday > strKigen Then
            gboxKigen.Visible = True
            panSyoki.Visible = False
            gboxMenu.Visible = False
            lblAcro.Visible = False
        Else
            gboxKigen.Visible = False
            panSyoki.Visible = False
            gboxMenu.Visible = True
            lblAcro.Visible = True
        End If

        '***************************************
        'アップデート(2018/05/08)
        '***************************************
        Dim strURL As String
        Dim intVV As Short
        Dim strYYYYMMDD As String
        Dim strFile As String
        Dim strFilePath As String
        Dim intDisp As Short
        Dim intLV As Short

        strURL = "https://eww.vup.vendor.example/material/?img="
        intVV = 0

        strYYYYMMDD = strURL
        strFile = "V-up3Version.dat"
        intLV = 0

        strFilePath = gIni.strWorkFolder & "\" & strFile
        intDisp = 0

        ' mintInfoSw is set to 1 after a version file is read and to 2 after a failed download.
        ' Once either has happened the check is skipped, but with no network it stays 0 and the
        ' check runs on the next visit.
        If (mintInfoSw > 0) Then
            ProcessPageInStart = True
            Exit Function
        End If

        If (My.Computer.FileSystem.DirectoryExists(gIni.strWorkFolder) = False) Then
            My.Computer.FileSystem.CreateDirectory(gIni.strWorkFolder)
        End If

        ' Any old copy is deleted first, because DownloadFile is called with overwrite off and
        ' would fail if the file already existed.
        If (My.Computer.FileSystem.FileExists(strFilePath)) Then
            My.Computer.FileSystem.DeleteFile(strFilePath)
        End If

        intDisp = 0

        If (My.Computer.Network.IsAvailable = True) Then
            intDisp = 1

        Else
            intDisp = 0

        End If

        If (intDisp <> 1) Then
            GoTo SkipVerDat
        End If

RetryVerDat:

        strFilePath = gIni.strWorkFolder & "\" & strFile

        Try
            ' Downloads with a 500 ms timeout and no progress UI; on any exception the path is
            ' cleared so the later existence test fails and no stale file is read.
            My.Computer.Network.DownloadFile(strURL & strFile, strFilePath, "", "", False, 500, False)


        Catch ex As Exception
            ' On the first failure with error number 5, Protocol_12 widens the allowed TLS
            ' versions and intLV is set to the marker 999. A later failure only increments intLV
            ' and is never retried.
            If Err.Number = 5 Then

                If intLV = 0 Then
                    Call Protocol_12()
                    intLV = 999
                Else
                    intLV = intLV + 1

                End If
            End If

            mintInfoSw = 2

            strFilePath = ""

        Finally
        End Try

SkipVerDat:

        ' The 999 marker turns into exactly one retry: intLV becomes 1 before jumping back, so a
        ' second failure leaves intLV at 2 and falls through.
        If intLV = 999 Then
            intLV = 1
            GoTo RetryVerDat
        End If

        'アップデートファイル確認
        If My.Computer.FileSystem.FileExists(strFilePath) Then

            mintInfoSw = 1

            Dim strLoadCheck As String
            strLoadCheck = ""

            Dim strDispCheck As String
            strDispCheck = ""

            Dim intFreeFileNo As Short
            intFreeFileNo = 0

            ' 最新アップデート日付取得
            intFreeFileNo = FreeFile()
            ' Only the first line of the downloaded file is read; it holds the newest published
            ' update date.
            FileOpen(intFreeFileNo, strFilePath, OpenMode.Input, OpenAccess.Read, OpenShare.LockReadWrite, 256)
            strLoadCheck = LineInput(intFreeFileNo)
            FileClose(intFreeFileNo)

            If Trim(strLoadCheck) <> "" Then

                ' The installed update date comes from the first row of tblDispVer. The connection
                ' is closed straight after reading so the auto database is not left open.
                OpenAutoPESDB()
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
                gcmdMstHinAuto.CommandText = "select * from tblDispVer"
                gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
                While gdbRDMstHinAuto.Read()
                    strDispCheck = Trim(gdbRDMstHinAuto.Item("yymmdd").ToString)
                    Exit While
                End While
                gdbRDMstHinAuto.Close()
                If gcnMstHinAutoPESDatabase.State = ConnectionState.Open Then
                    gcnMstHinAutoPESDatabase.Close()
                End If
                If Trim(strDispCheck) <> "" Then

                    Dim dateNEW As Date
                    Dim dateCHK As Date
                    ' Both strings are converted implicitly to Date, so the comparison is by
                    ' calendar date rather than text; the notice appears only when the installed
                    ' date is earlier than the published one.
                    dateNEW = strLoadCheck
                    dateCHK = strDispCheck

                    If dateCHK < dateNEW Then
                        MsgBox("V-upⅢの最新のアップデートが公開されています。" & vbNewLine & "最新版に更新することをお勧めします。",
                               MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "お知らせ")
                    End If
                End If
            End If
        End If

        ProcessPageInStart = True

    End Function

    ''' <summary>
    ''' Replaces, not adds to, the process-wide allowed protocols with TLS 1.1 and 1.2 for later web
    ''' requests; any exception from the setting is discarded.
    ''' </summary>
    Private Sub Protocol_12()
        Try
            Dim ptc = Net.SecurityProtocolType.Tls11 Or
                Net.SecurityProtocolType.Tls12
            Net.ServicePointManager.SecurityProtocol = ptc
        Catch ex As System.Exception

        End Try
    End Sub

#End Region

#Region "決定ボタンクリック"
    ''' <summary>
    ''' Handles the chosen job before moving on. It returns False when the user cancels a dialog or
    ''' the settings step fails, and True when the job's data is ready or nothing needs preparing.
    ''' </summary>
    Public Function ProcessPageOutStart() As Boolean
        Dim dlgResult As DialogResult

        Dim strPath As String
        Dim strPathWork As String
        Dim strKanriNo As String
        Dim strHed As String
        Dim strPathEco As String
        Dim strNotsPath As String
        Dim strDBname As String
        Dim intUTF8 As Short

        strKanriNo = ""
        strHed = ""
        strPathEco = ""
        strNotsPath = ""
        strDBname = ""
        intUTF8 = 0

        ProcessPageOutStart = False

        '処理名設定
        Select Case L_W.JobNo
            ' New creation: a property is picked in the new-property dialog. In the mode where
            ' gIni.intEcoMode is 1, the dialog also supplies a notes file path and an encoding
            ' flag for GetNots.
            Case 1, 10 '新規作成　
                '物件選択
                strKanriNo = ""
                dlgResult = frmBukkenNew.ShowDialog(Me)
                If dlgResult = Windows.Forms.DialogResult.OK Then
                    strKanriNo = frmBukkenNew.strKanriNo

                    strNotsPath = ""
                    If gIni.intEcoMode = 1 Then '2007/05/22
                        strNotsPath = Trim(frmBukkenNew.strFileName)
                        intUTF8 = frmBukkenNew.intUTF8
                    End If
                End If

                frmBukkenNew.Dispose()

                If dlgResult = Windows.Forms.DialogResult.Cancel Then
                    Exit Function
                Else
                    If L_W.JobNo = 2 Then
                        Call BukkenDataToWork(strKanriNo)
                        L_W.KanriNo = strKanriNo
                        ProcessPageOutStart = True
                        Exit Function
                    End If
                End If

                'ワークフォルダ存在チェック
                If Not My.Computer.FileSystem.DirectoryExists(gIni.strWorkFolder) Then
                    'ワークフォルダが存在しない場合、作成する
                    My.Computer.FileSystem.CreateDirectory(gIni.strWorkFolder)
                End If

                '管理Noにて　ワークフォルダ内にDBコピー
                '管理Noが存在しない場合、作成する
                On Error Resume Next
                ' Each management number gets its own subfolder in the work folder; errors from
                ' the existence check or creation are ignored here.
                If Not My.Computer.FileSystem.DirectoryExists(gIni.strWorkFolder & "\" & strKanriNo) Then
                    'ワークフォルダが存在しない場合、作成する
                    My.Computer.FileSystem.CreateDirectory(gIni.strWorkFolder & "\" & strKanriNo)
                End If
                On Error GoTo 0

                '同じファイルがあってもコピーする
                My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\EFanPlanOriginal.mdb", gIni.strWorkFolder & "\" & strKanriNo & "\EFanPlan.mdb", True)

                L_W.KanriNo = strKanriNo

                If gIni.intEcoMode = 1 Then '2007/05/22
                    fraNotsRead.Visible = True
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    '備考読込み
                    GetNots(strNotsPath, strKanriNo, intUTF8)
                    fraNotsRead.Visible = False
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                End If

                'EKenmeiDBが存在しない場合コピー
                On Error Resume Next
                ' The shared EKenmeiDB is copied from the master folder only when it is absent, so
                ' existing data in the data folder is kept.
                strDBname = gIni.strDataFolder & "\EKenmeiDB.mdb"
                If Not My.Computer.FileSystem.FileExists(strDBname) Then
                    My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\EKenmeiDB.mdb", gIni.strDataFolder & "\EKenmeiDB.mdb", True)
                End If

            Case 2 '修正
                frmBukken.strMode = "修正"
                dlgResult = frmBukken.ShowDialog(Me)
                strKanriNo = frmBukken.strKanriNo
                frmBukken.Dispose()

                If dlgResult <> Windows.Forms.DialogResult.OK Then
                    Exit Function
                End If
                '物件データをワークにロード
                BukkenDataToWork(strKanriNo)
                L_W.KanriNo = strKanriNo

            Case 3 '削除
                frmBukken.strMode = "削除"
                dlgResult = frmBukken.ShowDialog(Me)
                strKanriNo = frmBukken.strKanriNo
                frmBukken.Dispose()

                If dlgResult <> Windows.Forms.DialogResult.OK Then
                    Exit Function
                End If

                L_W.KanriNo = strKanriNo

            Case 4 '印刷 '2007/05/22〜
                frmBukken.strMode = "印刷"
                dlgResult = frmBukken.ShowDialog(Me)
                strKanriNo = frmBukken.strKanriNo
                frmBukken.Dispose()

                If dlgResult <> Windows.Forms.DialogResult.OK Then
                    Exit Function
                Else
                    BukkenDataToWork(strKanriNo)
                    L_W.KanriNo = strKanriNo
                End If

            Case 9 '環境設定
                ' Settings run through ProcessPageInUtil(1); a False result stops here and returns
                ' False.
                If ProcessPageInUtil(1) = False Then
                    Exit Function
                End If

                '管理DBを閉じる
                If gcnDatabase.State = ConnectionState.Open Then
                    gcnDatabase.Close()
                    If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                        On Error Resume Next
                        IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)
                        On Error GoTo 0
                    End If
                End If
            Case Else '現在のワークを処理
        End Select

        ProcessPageOutStart = True
    End Function

#End Region

End Class
