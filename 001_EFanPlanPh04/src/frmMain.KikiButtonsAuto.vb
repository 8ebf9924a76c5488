' Handlers for the equipment rows of the main form's two grids, flexOther and flexSelect. They
' clear a row's equipment columns, insert rows under a room row numbered by a branch value in
' column 24, delete such rows, open a print preview, and run an automatic selection pass. The
' clear, add and delete handlers act on whichever row flexOther.Row points at, so cmdAuto_Click
' sets that row before calling the clear handler on it. The flags mintAutoStartSw and
' mintAutoSwFlg are set to 1 only around the calls to cmdKikiCls_Click and cmdSWFlg.PerformClick,
' so that code can tell an automatic run from a click.
Option Strict Off
Option Explicit On

Imports EFanPlanPh04.basCommon
Imports EFanPlanPh04.basSetData
Imports EFanPlanPh04.basReadRoomDataSen
Imports EFanPlanPh04.basFanPlanning
Imports EFanPlanPh04.basKikiList
Imports EFanPlanPh04.basPrint
Imports EFanPlanPh04.basPrintCommon

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "フォーム変数"
#End Region

    ''' <summary>
    ''' Resets the current flexOther row's equipment columns (5 to 14, 16 to 23 and 29 to 33) to 0
    ''' or an empty string. Columns 0 to 3, 15 and 24 are left alone, so the row keeps its place in
    ''' its room and its branch number.
    ''' </summary>
    Private Sub cmdKikiCls_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdKikiCls_1.Click
        Dim intDelCls As Short
        Dim intRoomID As Short
        Dim intSubRoomID As Short
        Dim intRow As Short
        Dim stlDltRng As C1.Win.C1FlexGrid.CellRange
        Dim stlStyle As C1.Win.C1FlexGrid.CellStyle

        intRow = flexOther.Row
        intRoomID = CIntSafty(flexOther.Item(intRow, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomID))
        intSubRoomID = CIntSafty(flexOther.Item(intRow, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))

        ' Numeric columns get 0 and text columns get "", so that later numeric reads of the
        ' cleared row still see a number.
        flexOther.Item(intRow, 20) = 0  '高さ
        flexOther.Item(intRow, 21) = 0  '月間使用時間(分)
        flexOther.Item(intRow, 22) = 0  '年間使用日数
        flexOther.Item(intRow, 5) = ""  '機器名
        flexOther.Item(intRow, 6) = ""  '特記
        flexOther.Item(intRow, 7) = 0   '台数
        flexOther.Item(intRow, 16) = ""  '品番
        flexOther.Item(intRow, 8) = ""  '理論風量テキスト
        flexOther.Item(intRow, 9) = ""  '機外静圧テキスト
        flexOther.Item(intRow, 10) = 0   '機外静圧
        flexOther.Item(intRow, 17) = ""  '有効換気量(m3/h)
        flexOther.Item(intRow, 12) = ""  '風量テキスト
        flexOther.Item(intRow, 13) = ""  '全圧テキスト
        flexOther.Item(intRow, 14) = 0   '全圧Pa
        flexOther.Item(intRow, 18) = ""  '有効換気量(m3)
        flexOther.Item(intRow, 19) = 0   '選択区分
        flexOther.Item(intRow, 23) = 0   '吸込フード区分
        flexOther.Item(intRow, 29) = 0   '枝番号
        flexOther.Item(intRow, 30) = ""  '屋外静圧
        flexOther.Item(intRow, 31) = ""  '給気静圧
        flexOther.Item(intRow, 32) = ""  '排気静圧
        flexOther.Item(intRow, 33) = 0   '連結中フラグ
        Exit Sub
    End Sub

    ''' <summary>
    ''' Inserts a new row under the current flexOther row. It copies the display columns and column
    ''' 15 from the row above, gives it the next branch number in column 24 and renumbers later rows
    ''' of the same room.
    ''' </summary>
    Private Sub cmdAddKiki_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim intRowCount As Short
        Dim intCnt As Short
        Dim intKiki_Row As Short
        Dim intKiki_Col As Short
        Dim lngEop_Roomkiki As Short
        Dim intRoomID As Short
        Dim intSubRoomID As Short
        Dim strMsg As String
        Dim stlStyle As C1.Win.C1FlexGrid.CellStyle
        Dim stlRange As C1.Win.C1FlexGrid.CellRange

        Dim stlHead As C1.Win.C1FlexGrid.CellStyle
        Dim stlHeadRange As C1.Win.C1FlexGrid.CellRange
        Dim i As Short

        '機器が50行に達していればコピーしない
        If flexOther.Rows.Count - 2 >= 50 Then
            ' The limit counts flexOther.Rows.Count minus 2. With 52 rows, 52 - 2 = 50, so the
            ' insert is refused and nothing changes.
            strMsg = "これ以上部屋行の追加はできません。（部屋行MAX 50）" & vbCrLf & _
                     "　　現在の部屋行数：" & flexOther.Rows.Count - 2
            MsgBox(strMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "部屋コピー")
            Exit Sub
        End If

        intKiki_Row = flexOther.Row
        intRoomID = CIntSafty(flexOther.Item(intKiki_Row, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomID))
        intSubRoomID = CIntSafty(flexOther.Item(intKiki_Row, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))

        ' On a room row (sub ID 0) whose column 19 is 8, the insert point moves down one row when
        ' the next row's column 19 is 9. The new row then lands after that pair and does not split
        ' it.
        If intSubRoomID = 0 Then '部屋行コピー
            If flexOther.Item(intKiki_Row, 19) = 8 Then   '選択行が前段選定機の場合は後段選定機器行にする
                If intKiki_Row + 1 <= flexOther.Rows.Count - 1 Then
                    If flexOther.Item(intKiki_Row + 1, 19) = 9 Then
                        flexOther.Row = intKiki_Row + 1
                        intKiki_Row = flexOther.Row
                        intRoomID = CIntSafty(flexOther.Item(intKiki_Row, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                        intSubRoomID = CIntSafty(flexOther.Item(intKiki_Row, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))
                    End If
                End If
            End If
        End If
        ' The insert goes directly below the chosen row. intKiki_Row then points at the new row,
        ' and intKiki_Row - 1 is its source row.
        flexOther.Rows.Insert(intKiki_Row + 1)            '行追加
        intKiki_Row = intKiki_Row + 1

        '表示部を引き継がせる
        For intKiki_Col = 0 To 3
            ' Columns 0 to 3 and 15 are copied so the new row shows and matches the same room as
            ' the row above.
            flexOther.SetData(intKiki_Row, intKiki_Col, flexOther.GetData(intKiki_Row - 1, intKiki_Col))
        Next
        flexOther.SetData(intKiki_Row, 15, flexOther.GetData(intKiki_Row - 1, 15))

        '機器数
        intSubRoomID = CIntSafty(flexOther.Item(intKiki_Row - 1, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))

        '50台を超えた時に機器数を補正する
        If intSubRoomID > 50 Then
            ' When the row above has a sub ID over 50, the scan walks upward from two rows above
            ' the new row. It stops at the first row of the same room whose sub ID is under 50 and
            ' continues from that number. It also stops at a different room or at row 3.
            intCnt = intKiki_Row - 2
            Do While intCnt >= 3
                '部屋ID、枝番号をセット
                If CIntSafty(flexOther.Item(intCnt, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomID)) <> intRoomID Then Exit Do
                lngEop_Roomkiki = CIntSafty(flexOther.Item(intCnt, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))
                If lngEop_Roomkiki < 50 Then    '最後の機器ではなかった場合は枝番号をコピーする
                    intSubRoomID = CIntSafty(flexOther.Item(intCnt, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))
                    Exit Do
                End If
                intCnt = intCnt - 1
            Loop
        End If

        ' Example: if the row above has sub ID 0 (the room row), the new row gets 1. If it has 2,
        ' the new row gets 3.
        intSubRoomID = intSubRoomID + 1

        flexOther.Item(intKiki_Row, 24) = intSubRoomID

        'フォント色を薄い青色に変更
        stlStyle = flexOther.Styles.Add("DeepSkyBlue")
        ' The new row's columns 5 to 14 are drawn in DeepSkyBlue so that added equipment stands
        ' apart from the room row.
        stlStyle.ForeColor = Color.DeepSkyBlue

        ' スタイルを範囲に適用
        stlRange = flexOther.GetCellRange(intKiki_Row, 5, intKiki_Row, 14)
        stlRange.Style = stlStyle

        '最初の機器がコピーされた場合部屋列もフォント色を変更する
        If intSubRoomID = 1 Then
            ' A sub ID of 1 means the row above is the room row itself, so its columns 5 to 14
            ' turn blue to mark that the room now has added equipment.
            stlHead = flexOther.Styles.Add("Blue")
            stlHead.ForeColor = Color.Blue
            stlHeadRange = flexOther.GetCellRange(intKiki_Row - 1, 5, intKiki_Row - 1, 14)
            stlHeadRange.Style = stlHead
        End If

        ''行の結合
        flexOther.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free

        ' Merging is set to Free on the grid and switched on for column 1 only, so equal
        ' neighbouring cells in that column can merge across a room's rows.
        If intSubRoomID > 0 Then
            For i = 1 To 1
                flexOther.Cols(i).AllowMerging = True
            Next
        End If

        intCnt = 0
        ' The loop variable reuses intKiki_Row and starts just below the new row. Each later row
        ' whose column 15 equals the room ID gets the next number, so existing rows 2 and 3 become
        ' 3 and 4 after a new row 2.
        For intKiki_Row = intKiki_Row + 1 To flexOther.Rows.Count - 1
            '同じ部屋の場合
            If flexOther.Item(intKiki_Row, 15) = intRoomID Then
                intCnt = CShort(flexOther.Item(intKiki_Row, 24))
                flexOther.Item(intKiki_Row, 24) = intSubRoomID + 1
                intSubRoomID = intSubRoomID + 1
            End If
        Next
        flexOther.Focus()

    End Sub

    ''' <summary>
    ''' Removes the current flexOther row only if it is an added equipment row. When the room row
    ''' above it is left with no added row, that room row's colour is reset.
    ''' </summary>
    Private Sub cmdDelKiki_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim intStore As Short
        Dim intRoomID As Short
        Dim intSubRoomID As Short
        Dim intTempRow As Short
        Dim i As Integer
        Dim strMsg As String
        Dim stlStyle As C1.Win.C1FlexGrid.CellStyle
        Dim stlDltRng As C1.Win.C1FlexGrid.CellRange

        intStore = flexOther.Row
        intRoomID = CIntSafty(flexOther.Item(intStore, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomID))
        intSubRoomID = CIntSafty(flexOther.Item(intStore, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))

        ' A sub ID of 0 marks a room row, and one over 50 is refused too, so only rows with sub ID
        ' 1 to 50 can reach the removal.
        If intSubRoomID = 0 Or intSubRoomID > 50 Then
            strMsg = "選択行は機器追加したものではありません。"
            MsgBox(strMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "追加機器削除")
            flexOther.Focus()
            Exit Sub
        End If
        intTempRow = 0

        ' The pair check applies only to sub IDs 1 to 49 whose column 19 is 9. A row with sub ID
        ' 50 goes straight to removal.
        If intSubRoomID > 0 And intSubRoomID < 50 Then
            If flexOther.Item(intStore, 19) = 9 Then   '選択行が後段選定機の場合
                intTempRow = intStore - 1
                ' The scan walks upward through rows with the same column 15 until it finds one
                ' whose column 24 is 0. If it meets a different column 15 first, it sets 999 to
                ' mark that no owner row was found.
                Do While intTempRow >= 1
                    If flexOther.Item(intTempRow, 15) = flexOther.Item(intStore, 15) Then
                        If flexOther.Item(intTempRow, 24) = 0 Then
                            Exit Do
                        End If
                    Else
                        intTempRow = 999
                        Exit Do
                    End If

                    intTempRow = intTempRow - 1
                Loop
                ' The row is refused only when it is the first added row (sub ID 1) and the owner
                ' row found above has column 19 equal to 8. This keeps that 8 and 9 pair together.
                If intTempRow = 999 Then
                Else
                    If intSubRoomID = 1 Then
                        If flexOther.Item(intTempRow, 19) = 8 Then
                            strMsg = "選択行は削除できません。"
                            MsgBox(strMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "追加機器削除")
                            flexOther.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ' After removal, intStore - 1 still refers to the row that was directly above the removed
        ' one, and the check below relies on that.
        flexOther.Rows.Remove(intStore)

        '最初の機器が削除された場合部屋列もフォント色を黒に戻す
        If CIntSafty(flexOther.Item(intStore - 1, basFanPlanning.OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)) = 0 Then
            ' If the row above has sub ID 0, it is the room row, and its columns 5 to 14 go back
            ' to black. This undoes the blue set when the first row was added.
            stlStyle = flexOther.Styles.Add("Black")
            stlStyle.ForeColor = Color.Black
            stlDltRng = flexOther.GetCellRange(intStore - 1, 5, intStore - 1, 14)
            stlDltRng.Style = stlStyle
        End If

        flexOther.Focus()
    End Sub

    ''' <summary>
    ''' When flexSelect loses focus, its input method mode goes back to NoControl, so a mode set
    ''' while editing does not carry over.
    ''' </summary>
    Private Sub flexSelect_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles flexSelect.LostFocus
        flexSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
    End Sub

    ''' <summary>
    ''' The string "PREVIEW" is the output mode passed to PrintKikiList for the equipment list.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim strOutput As String

        ''プレビュー
        strOutput = "PREVIEW"
        PrintKikiList(strOutput)
    End Sub

    ''' <summary>
    ''' Runs the automatic selection after the dialog returns. It clears eligible flexSelect rows,
    ''' removes rows with a column 41 value over 50 and recomputes values. It clears every flexOther
    ''' row when the dialog's choice is 1, then runs AutoHinbanNew and fills the hood columns of
    ''' both grids.
    ''' </summary>
    Private Sub cmdAuto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAuto.Click
        Dim DRet As System.Windows.Forms.DialogResult
        Dim intRtn As Short
        Dim strHinban As String
        Dim intRow As Short
        Dim intCnt As Short
        Dim intClsChk As Short
        Dim intSelRow As Short
        Dim intSelCol As Short
        Dim intOtherRow As Short
        Dim intOtherCol As Short
        Dim i As Short
        Dim j As Short
        Dim stlBox As C1.Win.C1FlexGrid.CellStyle
        Dim stlRange As C1.Win.C1FlexGrid.CellRange

        ' On Cancel the dialog is disposed and nothing else runs.
        DRet = DiaHinAuto.ShowDialog     '機種選定のダイアログ表示
        If DRet = Windows.Forms.DialogResult.Cancel Then
            'CANCELボタンがクリックされたとき
            DiaHinAuto.Dispose()
            Exit Sub
        End If

        ' mintKyoku_Cls is read into a local before Dispose, because only the local copy is used
        ' afterwards.
        intClsChk = DiaHinAuto.mintKyoku_Cls   ''ダイアログの選択値セーブ
        DiaHinAuto.Dispose()

        ' DoEvents lets the message frame paint before the long pass, and drawing of flexSelect is
        ' stopped while rows change.
        fraMess.Visible = True
        fraMess.BringToFront()
        System.Windows.Forms.Application.DoEvents()
        MyBase.Cursor = System.Windows.Forms.Cursors.WaitCursor
        flexSelect.Redraw = False

        intSelRow = flexSelect.Row
        intSelCol = flexSelect.Col

        '機器選定を自動実行する
        For intRow = 3 To flexSelect.Rows.Count - 1
            ' The For bound is fixed when the loop starts, so this check ends the loop if the row
            ' count has dropped during the pass.
            If intRow > flexSelect.Rows.Count - 1 Then Exit For
            '選定だけで品番の入っていない行は処理しない
            If CIntSafty(flexSelect.Item(intRow, basFanPlanning.SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) >= 1 And CIntSafty(flexSelect.Item(intRow, basFanPlanning.SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) < 50 Then
            Else
                If Trim(flexSelect.Item(intRow, 41)) = "" Then GoTo NextKiki ''排気量の入っていない行は処理しない
                flexSelect.Row = intRow

                ' The current row is set before the call because cmdKikiCls_Click works on
                ' flexSelect.Row. The flag is 1 only for the length of that call.
                mintAutoStartSw = 1 '機種選定から自動運転された場合、スイッチON

                Call cmdKikiCls_Click(cmdKikiCls, eventArgs) '(機器クリア)

                mintAutoStartSw = 0 '機種選定から自動運転された場合、スイッチOFF
            End If

NextKiki:
        Next

        intRow = flexSelect.Rows.Count - 1
        ' Rows are removed from the bottom up to row 3, so a removal never shifts a row that has
        ' not been checked yet.
        Do While intRow >= 3
            If flexSelect.Item(intRow, 41) > 50 Then    '41:枝番号
                flexSelect.RemoveItem(intRow)
            End If

            intRow = intRow - 1
        Loop

        Call CalcEffect() '有効換気量の更新

        intOtherRow = flexOther.Row
        intOtherCol = flexOther.Col
        If intClsChk = 1 Then   'フード選択を「Ce=1とする」を選択した場合
            intRow = flexOther.Rows.Count - 1
            Do While intRow >= 1
                If flexOther.Item(intRow, 24) = 1 Then
                    If flexOther.Item(intRow, 19) = 9 Then
                        If flexOther.Item(intRow - 1, 19) = 8 Then
                        End If
                    End If
                End If
                intRow = intRow - 1
            Loop

            ' The selection is saved again here because the following loop moves flexOther.Row
            ' through every row. It is put back after the pass.
            intOtherRow = flexOther.Row
            intOtherCol = flexOther.Col
            ' With choice 1, every flexOther row from 1 down is selected in turn and cleared by
            ' cmdKikiCls_1_Click.
            For intRow = 1 To flexOther.Rows.Count - 1
                flexOther.Row = intRow
                Call cmdKikiCls_1_Click(cmdKikiCls_1, eventArgs) '機器クリア
            Next
        End If
        '選択フレックス

        flexSelect.Redraw = True
        fraMess.Visible = True
        fraMess.BringToFront()
        System.Windows.Forms.Application.DoEvents()
        MyBase.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The message frame and wait cursor are shown again before AutoHinbanNew runs.
        ' mintAutoSwFlg is 1 only during the PerformClick that follows.
        Call AutoHinbanNew()
        mintAutoSwFlg = 1
        cmdSWFlg.PerformClick() '一覧表操作
        mintAutoSwFlg = 0

        fraMess.Visible = False
        MyBase.Cursor = System.Windows.Forms.Cursors.Default
        flexSelect.Redraw = True

        ' Both grids get back the row and column that were selected before the run.
        flexSelect.Row = intSelRow
        flexSelect.Col = intSelCol

        flexOther.Row = intOtherRow
        flexOther.Col = intOtherCol

        ''操作盤の機種を確認し、一覧に表示する
        strHinban = ""
        i = 0
        ' For every data row, the hood column is filled from the trimmed part number: flexSelect
        ' column 28 comes from column 26, and flexOther column 11 comes from column 9.
        For i = 3 To flexSelect.Rows.Count - 1
            strHinban = Trim(flexSelect.Item(i, 26))
            flexSelect.Item(i, 28) = GetHood_OEM(strHinban)
        Next

        For i = 1 To flexOther.Rows.Count - 1
            strHinban = Trim(flexOther.Item(i, 9))
            flexOther.Item(i, 11) = GetHood_OEM(strHinban)
        Next

        '操作盤の機種が選択されていない場合、セル色を初期化する
        If flexSelect.Rows.Count = 3 Then
        Else
            ' A flexSelect with 3 rows has no data rows, so red is applied to column 28 only when
            ' rows exist below row 2.
            stlBox = flexSelect.Styles.Add("Red")
            stlBox.ForeColor = Color.Red

            ' スタイルを範囲に適用
            stlRange = flexSelect.GetCellRange(3, 28, flexSelect.Rows.Count - 1, 28)
            stlRange.Style = stlBox
        End If

        If flexOther.Rows.Count = 1 Then
        Else
            ' The same check applies to flexOther, where data starts at row 1. Column 11 is drawn
            ' in red only when at least one data row exists.
            stlBox = flexOther.Styles.Add("Red")
            stlBox.ForeColor = Color.Red

            ' スタイルを範囲に適用
            stlRange = flexOther.GetCellRange(1, 11, flexOther.Rows.Count - 1, 11)
            stlRange.Style = stlBox
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the option is checked and when it is cleared, so the
    ''' effective ventilation values are recomputed on every change.
    ''' </summary>
    Private Sub optRASA_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRASA_0.CheckedChanged

        Call CalcEffect() '有効換気量の更新

    End Sub
End Class
