' Handles the main screen's buttons and form lifecycle. "Next" and "Exit" clicks go through
' ChangePhase, which saves grid data, sets L_W.PhaseNo and ZumenID and calls LinkExe; a True
' result closes the form, otherwise the phase falls back to 7 and the databases are reopened if
' they were left closed. The part-number buttons open frmHinban for either flexSelect or
' flexOther, then refresh the duct-pipe marker from tblDuctPipe and the column filled by
' GetHood_OEM. The first activation opens the job database, sizes the grids, loads switch settings
' and runs AutoHinbanNew; closing saves window placement and settings, closes the other forms and
' the open shared connections.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    '=========================================================================
    '   処 理 名 : “次へ”/“終了”クリック処理
    '            （“次へ”は次の画面の初期化、“終了”はウィンドウを閉じる）
    '  引    数 : ［I］Index = Ｎｅｘｔ／終了 ｲﾝﾃﾞｯｸｽ
    '            ［O］blnUnload ： 終了処理実行フラグ（True=Unload）
    '-------------------------------------------------------------------------
    '   機能説明 : “次へ”ボタンを押された時の処理
    '-------------------------------------------------------------------------
    '   備    考 :
    '=========================================================================
    Private Sub ChangePhase(ByRef Index As Short, ByRef blnUnload As Boolean)
        ' cmdButton_Click passes 2 for cmdExit and 3 for cmdNext. blnUnload is an output that
        ' stays False unless LinkExe returns True, and the caller closes the form only when it is
        ' True.
        Select Case Index
            ' Index 0 takes no action.
            Case 0
            Case 1
                ' Saves without checking the result, so PhaseNo and blnUnload are unchanged either
                ' way.
                UpdateRoomDataSen()
            Case 2   '終了ボタンが押された場合
                '変更画面に移る前にset画面の必要なデータを書き込む
                If UpdateRoomDataSen() = False Then
                    Exit Sub
                End If

                'Zumenがない時
                If L_W.ZumenCnt = 0 Then
                    ' Both ZumenCnt branches target phase 6 with ZumenID reset to 1.
                    L_W.ZumenID = 1
                    L_W.PhaseNo = 6
                    If LinkExe() = True Then
                        blnUnload = True
                        Exit Sub
                    End If
                    ' When LinkExe returns False, PhaseNo goes back to 7, the value Form_Activated
                    ' gives this screen, so the form stays on its own page.
                    L_W.PhaseNo = 7
                Else
                    '最後の図面として終了
                    L_W.ZumenID = 1
                    L_W.PhaseNo = 6
                    If LinkExe() = True Then
                        blnUnload = True
                        Exit Sub
                    End If
                    L_W.PhaseNo = 7
                End If
            Case 3   '次へボタンが押された場合
                'フレキシブルグリッドに表示されているデータをテーブルに反映
                If ProcessPageOutSelect() = False Then
                    Exit Sub
                End If
                'Zumenがない時

                If L_W.ZumenCnt = 0 Then
                    ' With no drawings the next phase is 14; otherwise it is 12 with ZumenID reset
                    ' to 1.
                    L_W.PhaseNo = 14   '部屋
                    If LinkExe() = True Then
                        blnUnload = True
                        Exit Sub
                    End If
                    L_W.PhaseNo = 7
                Else
                    '次の図面として終了
                    L_W.ZumenID = 1
                    L_W.PhaseNo = 12
                    If LinkExe() = True Then
                        blnUnload = True
                        Exit Sub
                    End If
                    L_W.PhaseNo = 7
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Shared handler for both buttons: chooses the ChangePhase index, runs it under a wait cursor,
    ''' then either closes the form or restores the database connections.
    ''' </summary>
    Private Sub cmdButton_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click, cmdExit.Click
        Dim Index As Short
        Dim blnUnload As Boolean

        'Senseの場合
        If Sender.name = "cmdExit" Then
            Index = 2
        Else
            Index = 3
        End If

        '================================
        '次ページの初期化、終了処理実行
        '================================
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ChangePhase(Index, blnUnload)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        '次の画面のEXEが無く画面に残る時、LinkExeが閉じたDBを開き直す
        If blnUnload = False And gcnDatabase.State <> ConnectionState.Open Then
            OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
            OpenMstDB()
        End If

        '終了処理実行
        If blnUnload = True Then
            ' Close raises frmMain_FormClosing, where the frmCopy dialog can still cancel the
            ' close unless mintUploadStart is 1.
            Me.Close()
        End If

    End Sub

    '==========================================================================
    '   関 数 名 : cmdHinban_Click
    '   機能説明 : 品番変更ボタンを押されたときの処理
    '   備    考 :
    '==========================================================================
    Private Sub cmdHinban_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdHinban_0.Click, cmdHinban_1.Click
        Dim intKbn As Short
        Dim strMsg, strMainPN As String
        Dim intKikiFlg_N As Integer
        Dim intKikiType As Short
        Dim idx As Short

        Dim strKikiShape As String
        Dim intDuctFlg As Short
        Dim strMainPN_Base As String

        ' intKbn 0 means flexSelect and 1 means flexOther; whenever flexOther is visible it wins
        ' regardless of which button was pressed.
        If Sender.name = "cmdHinban_0" Then
            intKbn = 0
        Else
            intKbn = 1
        End If

        If flexOther.Visible = True Then
            intKbn = 1
        End If
        ' determines which grid will be used for plan's main PN seleciton
        gintHinbanSw = intKbn

        '''2011/09/28:ADD 電機関連の部屋を品番画面に移る前に確認するメッセージ
        If intKbn = 0 Then
            ' For flexSelect, a current row whose column 3 holds the no-equipment label, or whose
            ' column 46 equals 3, shows a warning and returns before any dialog opens.
            If flexSelect.Item(flexSelect.Row, 3) = "機器設定なし" Then
                MsgBox("部屋種に「機器設定なし」が設定されている為、" & vbCrLf & _
                        "品番情報画面は表示されません。", MsgBoxStyle.Exclamation, "品番変更")
                Exit Sub
            End If
            If flexSelect.Item(flexSelect.Row, 46) = 3 Then
                strMsg = ""
                strMsg = "「換気対象(全体)」には機器を追加できません。"
                MsgBox(strMsg, MsgBoxStyle.Exclamation, "品番変更")
                Exit Sub
            End If
        End If
        'Otherの場合、新しい行が作られている場合、品番二の画面が変えない様に
        If intKbn = 1 Then
            ' A Rows.Count of 1 means flexOther holds only its header row, so there is no row to
            ' edit.
            If flexOther.Rows.Count = 1 Then
                Exit Sub
            End If
        End If

        ' Every branch opens the same frmHinban modally; the grid choice reaches it only through
        ' gintHinbanSw set above.
        If intKbn = 0 Then
            frmHinban.ShowDialog()
        ElseIf intKbn = 1 Or intKbn = 3 Then
            frmHinban.ShowDialog()
        Else
            frmHinban.ShowDialog()
        End If

        ' After the dialog, decides the duct marker in column 4 of the current flexOther row from
        ' the new part number: intDuctFlg 0 clears it, 1 or 2 may look it up in tblDuctPipe.
        If intKbn = 1 Then
            'その他の項目'''11/04/27 ADD
            '品番変更画面が閉じるときに品番と引掛シーリング、送り配管スイッチの設定などが変わるかどうか確認
            intDuctFlg = 0

            intKikiFlg_N = basSetData.GetKikiFlg_N(flexOther.Item(flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_Hinban))

            intKikiType = basSetData.GetKikiType(intKikiFlg_N)
            ' IsSizen_Ten returning 1 sets the flag directly; otherwise the equipment type from
            ' GetKikiType decides.
            If IsSizen_Ten(intKikiFlg_N) = 1 Then
                intDuctFlg = 1
            ElseIf gintHinbanSw = 1 Then    '品番 
                ' Types 5, 51, 6, 62, 63, 8, 81 and 10 set flag 1, type 13 only when IsKityou_Ten
                ' returns 1, and every other type leaves 0.
                Select Case intKikiType
                    Case 5, 51 '換気扇
                        intDuctFlg = 1
                    Case 6, 62, 63 '台所換気扇
                        intDuctFlg = 1
                    Case 8, 81 '便所用換気扇
                        intDuctFlg = 1
                    Case 10         '居室用換気扇(排気)
                        intDuctFlg = 1
                    Case 13
                        If IsKityou_Ten(intKikiFlg_N) = 1 Then
                            intDuctFlg = 1
                        End If
                    Case Else
                End Select
            End If

            ' The shape check runs last and overrides the earlier result: "S3" always gives 2,
            ' "K3"/"K4" give 2 only when gintHinbanSw is 1, so an S3 fan with flag 1 ends as 2.
            strKikiShape = basSetData.GetKikiShapeNo(intKikiFlg_N)
            Select Case strKikiShape
                Case "S3" '引掛シーリング設定 11/04/13 ADD 
                    intDuctFlg = 2
                Case "K3", "K4" '送配管の設定 
                    If gintHinbanSw = 1 Then '品番 
                        intDuctFlg = 2
                    End If
                Case Else
            End Select
            ' Flag 0 clears the marker, as does flag 2 when the DuctSw column converts to 0; flag
            ' 1, or flag 2 with a nonzero DuctSw, goes to the table lookup.
            If intDuctFlg = 0 Then
                flexOther.Item(flexOther.Row, 4) = ""
            ElseIf intDuctFlg = 2 AndAlso CIntSafty(flexOther.Item(flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_DuctSw)) = 0 Then
                flexOther.Item(flexOther.Row, 4) = ""
            Else

                '''''11/05/10
                '行追加の時、既存な行の時            
                Dim intRowCtr As Short

                intRowCtr = flexOther.Row
                ' RoomID comes from column 15 and RoomIDSub from column 24 via CLngSafty; for
                ' example 12 and 3 give "WHERE RoomID=12 AND RoomIDSub=3 AND KikiType=1".
                gcmd.CommandText = "select * from tblDuctPipe  WHERE RoomID=" & _
                CLngSafty(flexOther.GetData(intRowCtr, 15)) & " AND RoomIDSub=" & _
                CLngSafty(flexOther.GetData(intRowCtr, 24)) & " AND KikiType=1 order by RoomID,RoomIDSub"
                ''11/07/06 kikitype=1 ADD
                gdbRD = gcmd.ExecuteReader

                ' No matching record clears the marker.
                If gdbRD.HasRows = False Then
                    flexOther.Item(intRowCtr, 4) = ""
                Else
                    ' Each record rewrites column 4, so the last record read decides the result.
                    While gdbRD.Read()
                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        '''送り配管の処理

                        If Trim(gdbRD.Item("DuctCode").ToString()) = "999" Then
                            flexOther.Item(intRowCtr, 4) = ""
                        ElseIf Trim(gdbRD.Item("DuctCode").ToString()) <> "" Then
                            flexOther.Item(intRowCtr, 4) = "○"
                        Else
                            flexOther.Item(intRowCtr, 4) = ""
                        End If
                        Debug.Print(flexOther.Item(intRowCtr, 6))


                        strMainPN = GetMainPN(flexOther.Item(intRowCtr, OtherTextMatrixIndex.gcintOtherIdx_Hinban))
                        strMainPN_Base = GetMainPN(gdbRD.Item("Hinban").ToString())

                        ' The marker is cleared again when the main part number of the grid row
                        ' differs from that of the stored Hinban, so a stale record does not mark
                        ' a changed product.
                        If strMainPN <> strMainPN_Base Then
                            flexOther.Item(intRowCtr, 4) = ""
                        End If

                    End While
                End If
                ' Closes the shared reader so gdbRD and gcmd can be used by later queries.
                gdbRD.Close()
            End If

        End If

        ' Disposing the default instance makes the next access to frmHinban create a new form, so
        ' no state carries over between clicks.
        frmHinban.Dispose()

        '常に再計算：2005/04/06
        If intKbn = 0 Then CalcEffect()

        strMainPN = ""
        idx = 0

        ' Refreshes the GetHood_OEM column for every data row: flexSelect data starts at row 3
        ' (main part number in column 26, result in 28), flexOther at row 1 (column 9 into 11).
        If intKbn = 0 Then
            For idx = 3 To flexSelect.Rows.Count - 1
                strMainPN = Trim(flexSelect.Item(idx, 26))
                flexSelect.Item(idx, 28) = GetHood_OEM(strMainPN)
            Next

            ' With exactly three rows there is no data row and the range from row 3 to row 2 would
            ' be empty, so the red styling is skipped.
            If flexSelect.Rows.Count = 3 Then
            Else
                Dim rsCellstyle As CellStyle
                Dim rsCellRange As CellRange
                ' Colours the whole result column red for the data rows.
                rsCellstyle = flexSelect.Styles.Add("Red")
                rsCellstyle.ForeColor = Color.Red
                rsCellRange = flexSelect.GetCellRange(3, 28, flexSelect.Rows.Count - 1, 28)
                rsCellRange.Style = rsCellstyle
            End If
        ElseIf intKbn = 1 Then
            For idx = 1 To flexOther.Rows.Count - 1
                strMainPN = Trim(flexOther.Item(idx, 9))
                flexOther.Item(idx, 11) = GetHood_OEM(strMainPN)
            Next

            If flexOther.Rows.Count = 1 Then
            Else
                Dim rsCellstyle As CellStyle
                Dim rsCellRange As CellRange
                rsCellstyle = flexOther.Styles.Add("Red")
                rsCellstyle.ForeColor = Color.Red
                rsCellRange = flexOther.GetCellRange(1, 11, flexOther.Rows.Count - 1, 11)
                rsCellRange.Style = rsCellstyle
            End If
        End If

    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, including after the dialogs below close;
    ''' Tag "Initialize" gates the one-time setup and is cleared first so it runs once.
    ''' </summary>
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Tag = "Initialize" Then
            Me.Tag = ""
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim frm As Object

            ' An empty KanriNo means no job was handed over; End stops the process at once without
            ' raising FormClosing, so nothing is saved.
            If L_W.KanriNo = "" Then
                MsgBox("このﾌﾟﾛｸﾞﾗﾑは直接実行できません。" & vbCrLf & _
                        "EFanPlan.EXEから起動して下さい。")
                End
            End If

            '位置を元に戻す
            Me.Top = gIni.lngTop
            ' Restores the position stored in gIni.
            Me.Left = gIni.lngLeft
            ' MenuSet takes its argument through an Object variable.
            frm = Me
            MenuSet(frm)
            tlsMenuBtn5.Enabled = True

            'Kanriㇻﾝｸ
            OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
            'データベースのチェック
            If Open_Check() = False Then
                ' A failed check closes the job database and leaves the grids unloaded; the Tag is
                ' already cleared, so later activations do not retry.
                If gcnDatabase.State = ConnectionState.Open Then
                    gcnDatabase.Close()
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            '図面情報を読み込む 
            If SetFlexZumen() = False Then
            End If

            'パラメータ設定
            gIni.intKankiCalc = 0
            ' The result columns show only when intEcoMode is 1 and intCustomer is 0; a label
            ' width of 40 gives column 28 a width of 88 and column 30 a width of 188.
            If gIni.intEcoMode = 1 And gIni.intCustomer = 0 Then
                flexSelect.Cols(28).WidthDisplay = CInt(lblDummy.Width * 2.2)
                flexSelect.Cols(30).WidthDisplay = CInt(lblDummy.Width * 4.7)
                flexOther.Cols(11).WidthDisplay = CInt(lblDummy.Width * 2.2)  'rsDsp1`2
            Else
                flexSelect.Cols(28).WidthDisplay = 0
                flexOther.Cols(11).WidthDisplay = 0    'rsDsp1`2
            End If

            ' Phase 7 must be set before DisplayPage shows the page.
            L_W.PhaseNo = 7
            ' Display the specified page
            DisplayPage()

            '現プロセス番号と現ページ番号をセット
            '表示データをタグに登録
            If ProcessPageInSelect() = False Then
            End If
            'Sw  2005/12/14追加
            mintSwFlg = 1
            ' mintSwFlg stays 1 while both combo boxes are filled and returns to 0 afterwards. A
            ' stored value of 9 selects item 0, and any other value is used as the index directly;
            ' each Tag keeps the raw value, including 9.
            cmdSWFlg.Tag = KikiBaseFlgNew(0).SWFlg
            If KikiBaseFlgNew(0).SWFlg = 9 Then
                cboSW.Tag = KikiBaseFlgNew(0).SWFlg
                cboSW.SelectedIndex = 0
            Else
                cboSW.Tag = KikiBaseFlgNew(0).SWFlg
                cboSW.SelectedIndex = KikiBaseFlgNew(0).SWFlg
            End If

            If KikiBaseFlgNew(0).SwType = 9 Then
                cboSWC.Tag = KikiBaseFlgNew(0).SwType
                cboSWC.SelectedIndex = 0
            Else
                cboSWC.Tag = KikiBaseFlgNew(0).SwType
                cboSWC.SelectedIndex = KikiBaseFlgNew(0).SwType
            End If

            mintSwFlg = 0

            '機器をパターン数分（１機器につき一回）設定するプロセス
            '（表示セット,品番セット数より多くても問題なし）
            If L_W.PlanNo = 0 Then
                frmPlanSet.ShowDialog()
                If gIni.intEcoMode = 0 Then
                    diaKiki.ShowDialog()
                Else
                    diaKiki.ShowDialog()
                End If
                If mstrKikiChg = 1 Then mstrKikiChg = 0
            End If
            ' A group number of 0 defaults to 1.
            If L_W.PlanGroupNo = 0 Then L_W.PlanGroupNo = 1

            '自動品番選定入れる
            fraMess.Visible = True
            fraMess.BringToFront()
            ' DoEvents lets fraMess paint before AutoHinbanNew keeps the UI thread busy.
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            AutoHinbanNew()
            fraMess.Visible = False
            Me.Cursor = System.Windows.Forms.Cursors.Default

            ' Row 2 is selected when there are no data rows (Count 3); otherwise row 3, the first
            ' data row.
            flexSelect.Col = 7
            ' もし、部屋指定しかない時、ラスト部屋にしてもフムス or フムチの表示を初期化にする
            If flexSelect.Rows.Count = 3 Then
                flexSelect.Row = 2
            Else
                flexSelect.Row = 3
            End If

            flexSelect.Focus()
            flexOther.Col = 5
            Me.Cursor = System.Windows.Forms.Cursors.Default
            '--------- 最後の開いたサイズでWindowを表示する ---------
            If gIni.WinState_04 = 2 Then
                WindowState = gIni.WinState_04
            End If

        End If
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    '=======================================================================
    '処理名   : FormClosing
    '処理説明 : 処理を閉じる
    '引数　　 : Cancel：    　キャンセルするか否か
    '           UnloadMode：処理を閉じるタイプ
    '戻り値　 : なし
    '=======================================================================
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' e.Cancel is copied on entry and written back at the end; the frmCopy cancel path sets it
        ' directly and returns before that.
        Dim Cancel As Boolean = e.Cancel
        Dim UnloadMode As CloseReason = e.CloseReason

        ' When mintUploadStart is 1, the frmCopy prompt and the settings save are skipped, but
        ' other forms and connections are still closed below.
        If (mintUploadStart = 1) Then

        Else
            '機器追加処理
            If (frmCopy.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
                e.Cancel = True
                Exit Sub
            End If

            'L_W変数のクリア
            L_WInit()


            ' Two spellings of each assembly name are matched. Each case stores gintWindowState in
            ' its own slot and saves the bounds only when that value is 0; an unlisted name always
            ' saves them, and intWindowState is set to 0 in every branch.
            Select Case My.Application.Info.AssemblyName
                Case "EFanPlanPh01", "EFANPlANPH01"
                    gIni.WinState_01 = gintWindowState
                    If gIni.WinState_01 = 0 Then
                        gIni.intWindowState = 0
                        gIni.lngLeft = Me.Left
                        gIni.lngTop = Me.Top
                        gIni.lngWidth = Me.Width
                        gIni.lngHeight = Me.Height
                    Else
                        gIni.intWindowState = 0
                    End If
                Case "EFanPlanPh04", "EFANPlANPH04"
                    gIni.WinState_04 = gintWindowState
                    If gIni.WinState_04 = 0 Then
                        gIni.intWindowState = 0
                        gIni.lngLeft = Me.Left
                        gIni.lngTop = Me.Top
                        gIni.lngWidth = Me.Width
                        gIni.lngHeight = Me.Height
                    Else
                        gIni.intWindowState = 0
                    End If
                Case "EFanPlanPh06", "EFANPlANPH06"
                    gIni.WinState_06 = gintWindowState
                    If gIni.WinState_06 = 0 Then
                        gIni.intWindowState = 0
                        gIni.lngLeft = Me.Left
                        gIni.lngTop = Me.Top
                        gIni.lngWidth = Me.Width
                        gIni.lngHeight = Me.Height
                    Else
                        gIni.intWindowState = 0
                    End If
                Case "EFanPlanPh09", "EFANPlANPH09"
                    gIni.WinState_09 = gintWindowState
                    If gIni.WinState_09 = 0 Then
                        gIni.intWindowState = 0
                        gIni.lngLeft = Me.Left
                        gIni.lngTop = Me.Top
                        gIni.lngWidth = Me.Width
                        gIni.lngHeight = Me.Height
                    Else
                        gIni.intWindowState = 0
                    End If
                Case "EFanPlanPh10", "EFANPlANPH10"
                    gIni.WinState_10 = gintWindowState 'Me.WindowState
                    If gIni.WinState_10 = 0 Then
                        gIni.intWindowState = 0
                        gIni.lngLeft = Me.Left
                        gIni.lngTop = Me.Top
                        gIni.lngWidth = Me.Width
                        gIni.lngHeight = Me.Height
                    Else
                        gIni.intWindowState = 0
                    End If
                Case Else
                    gIni.intWindowState = 0
                    gIni.lngLeft = Me.Left
                    gIni.lngTop = Me.Top
                    gIni.lngWidth = Me.Width
                    gIni.lngHeight = Me.Height
            End Select
            ' Both settings objects are persisted before the forms and connections are closed.
            gIni.WriteSettings()
            L_W.WriteSettings()
        End If
        ' Errors from closing forms or connections are skipped so the remaining cleanup still
        ' runs.
        On Error Resume Next '閉じているＵＩを無視する
        ' すべてのアプリケーションのウィンドウを閉じる
        For Each f As Form In My.Application.OpenForms.Cast(Of Form)().ToArray()
            If f.Name <> Me.Name Then f.Close()
        Next

        If gcnDatabase.State = ConnectionState.Open Then        'データベースの開放
            ' gcmd is disposed together with the main job connection, not with the others.
            gcmd.Dispose()
            gcnDatabase.Close()
        End If
        If gcnMstDatabase.State = ConnectionState.Open Then          'データベースの開放
            gcnMstDatabase.Close()
        End If
        If gcnMstRoomDatabase.State = ConnectionState.Open Then      'データベースの開放
            gcnMstRoomDatabase.Close()
        End If

        If gcnKenmeiDatabase.State = ConnectionState.Open Then      '建名データベースの解法
            gcnKenmeiDatabase.Close()
        End If
        If gcnMstHinAutoPESDatabase.State = ConnectionState.Open Then
            gcnMstHinAutoPESDatabase.Close()
        End If
        If gcnMstHinAutoSPDatabase.State = ConnectionState.Open Then
            gcnMstHinAutoSPDatabase.Close()
        End If
        '----------
        On Error GoTo 0
        ' Writes back the value captured on entry; no step after the frmCopy prompt changes the
        ' local copy.
        e.Cancel = Cancel
    End Sub

End Class
