' Recalculates room values in the flexSelect grid and controls which of its cells can be edited,
' using the grid's FlexGrid edit, click and resize events. Every column is addressed as a fixed
' number plus basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, and rows 0 to 2 are kept
' apart from data rows. BeforeEdit decides whether a cell opens and may seed a default value.
' AfterEdit then derives capacity, air changes and required exhaust for the row and calls into
' basReadRoomDataSen. The resize handlers share the form field mintNotSelect with the double-click
' handler, and cmdKikiInit_Click rebuilds or recalculates the grid after the equipment dialog
' closes, then refreshes columns in flexSelect and flexOther.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

	'*******************************************************************************************
	'2016.08.10 Ｈ２８の改造工程許可書１
	'再設置する　チェックの時
	'機器表に入っているもので元にする
	
	'2016.08.11 Ｈ２８の改造工程許可書９　表の一番下に新規の部材を追加する

    Private Sub sender_AfterEdit1(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flexSelect.AfterEdit
        '//=========================================================================================
        '//  機能      : フレックスグリッドののAfterEditイベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        Dim w_sngSubVal As Decimal
        Dim w_sngRoomWidth As Decimal
        Dim w_sngRoomHeight As Decimal
        Dim w_sngVentSU As Decimal
        Dim w_sngVent As Decimal
        Dim w_sngVentCnt As Decimal
        Dim w_sngVentCntWHi As Decimal

        '2016.09.01 ADD START
        w_sngVentCntWHi = basFanPlanning.L_W.Vent

        ' Only edits in columns 7, 8 and 11 (plus the offset) reach the recalculation below;
        ' column 20 only reruns CalcEffect, and columns 3, 14 and 43 are matched but do nothing.
        Select Case e.Col
            Case 3 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

            Case 7 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                8 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                11 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                '天井高さを入力

                w_sngRoomWidth = basCommon.CDecSafty(sender(e.Row, _
                 SelectTextMatrixIndex.gcintSelectIdx_NeedQ))

                '**********************************************************
                '2016.08.11 Ａ４１の天井高さが０の場合　天井高さ２．５にする
                '**********************************************************

                If basCommon.CDecSafty(sender(e.Row, _
                SelectTextMatrixIndex.gcintSelectIdx_RoomHeight)) = 0 Then
                    ' A zero or blank room height is replaced before any arithmetic, so the
                    ' capacity below is never computed with a zero height: 2.50 is written first
                    ' and then overwritten by basFanPlanning.L_W.RoomHeight when that value is
                    ' non-zero.
                    sender.SetData(e.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomHeight, "2.50")
                    If basFanPlanning.L_W.RoomHeight <> 0 Then
                        sender.SetData(e.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomHeight, _
                                      basCommon.CDecSafty(CStr(basFanPlanning.L_W.RoomHeight)))
                    End If
                End If
                '***********************************************************************************

                If basFanPlanning.L_W.VentChk = 0 Then

                Else

                    ' The air-change lookup runs only when the height column itself was edited and
                    ' L_W.VentChk is non-zero; edits to columns 7 or 11 keep whatever air-change
                    ' value the row already holds.
                    If e.Col = 8 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList Then

                        w_sngRoomHeight = basCommon.CDecSafty(sender(e.Row, _
                        SelectTextMatrixIndex.gcintSelectIdx_RoomHeight))

                        w_sngVent = basFanPlanning.L_W.Vent

                        ' Picks the air-change count from the base rate in L_W.Vent and the room
                        ' height, with each band's upper limit excluded. Example: Vent 0.5 with
                        ' height 3.0 fails the test "< 2.9" and passes "< 3.9", giving 0.4. Any
                        ' Vent other than 0.3, 0.5 or 0.7 matches no case, so w_sngVentCnt stays
                        ' 0, and the zero check further down then replaces it.
                        Select Case w_sngVent
                            Case 0.3
                                If w_sngRoomHeight < 3.5 Then
                                    w_sngVentCnt = 0.3
                                ElseIf w_sngRoomHeight < 6.9 Then
                                    w_sngVentCnt = 0.2
                                ElseIf w_sngRoomHeight < 13.8 Then
                                    w_sngVentCnt = 0.1
                                Else
                                    w_sngVentCnt = 0.05
                                End If
                            Case 0.5
                                If w_sngRoomHeight < 2.9 Then
                                    w_sngVentCnt = 0.5
                                ElseIf w_sngRoomHeight < 3.9 Then
                                    w_sngVentCnt = 0.4
                                ElseIf w_sngRoomHeight < 5.8 Then
                                    w_sngVentCnt = 0.3
                                ElseIf w_sngRoomHeight < 11.5 Then
                                    w_sngVentCnt = 0.2
                                Else
                                    w_sngVentCnt = 0.1
                                End If
                            Case 0.7
                                If w_sngRoomHeight < 2.7 Then
                                    w_sngVentCnt = 0.7
                                ElseIf w_sngRoomHeight < 3.3 Then
                                    w_sngVentCnt = 0.6
                                ElseIf w_sngRoomHeight < 4.1 Then
                                    w_sngVentCnt = 0.5
                                ElseIf w_sngRoomHeight < 5.4 Then
                                    w_sngVentCnt = 0.4
                                ElseIf w_sngRoomHeight < 8.1 Then
                                    w_sngVentCnt = 0.3
                                ElseIf w_sngRoomHeight < 16.1 Then
                                    w_sngVentCnt = 0.2
                                Else
                                    w_sngVentCnt = 0.1
                                End If
                        End Select

                        ' The value is written as text with two decimals, so 0.4 is stored as
                        ' "0.40".
                        sender.SetData(e.Row, SelectTextMatrixIndex.gcintSelectIdx_VentCnt, _
                                       Format(w_sngVentCnt, "0.00"))

                    End If
                End If

                ' Capacity is area times height; for example, area 20.00 and height 2.50 give
                ' 50.00, which is then passed through basCommon.fRound and stored as "50.00".
                w_sngSubVal = basCommon.CDecSafty(sender(e.Row, _
                 SelectTextMatrixIndex.gcintSelectIdx_RoomArea)) * _
                 basCommon.CDecSafty(sender(e.Row, _
                 SelectTextMatrixIndex.gcintSelectIdx_RoomHeight))

                w_sngSubVal = basCommon.fRound(w_sngSubVal, 2, 1, 0)

                sender.SetData(e.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomCapacity, _
                               Format(w_sngSubVal, "0.00"))


                '2016.10.24
                '必要排気量計算
                If basCommon.CDecSafty(sender(e.Row, _
                  SelectTextMatrixIndex.gcintSelectIdx_VentCnt)) = 0 Then
                    ' A zero air-change count falls back to L_W.Vent, which was captured into
                    ' w_sngVentCntWHi at the start. This must happen before the read-back on the
                    ' next statement, so the product below uses the fallback and not zero.
                    sender.SetData(e.Row, SelectTextMatrixIndex.gcintSelectIdx_VentCnt, w_sngVentCntWHi)
                End If

                ' From here the variable holds the row's actual air-change count, not the base
                ' rate it was first loaded with.
                w_sngVentCntWHi = basCommon.CDecSafty(sender(e.Row, _
                  SelectTextMatrixIndex.gcintSelectIdx_VentCnt))
                Call basReadRoomDataSen.CalcNeedQforflexSelect(e.Row)    'CalcEffectが使う換気回数(44列)
                '==========================

                w_sngVentSU = w_sngSubVal * w_sngVentCntWHi


                ' Required exhaust is capacity times air changes. Continuing the example, 50.00 ×
                ' 0.40 gives 20.00.
                w_sngVentSU = basCommon.fRound(w_sngVentSU, 2, 1, 0)

                ' This write comes after CalcNeedQforflexSelect and before CalcEffect, so
                ' CalcEffect runs with this product in the required-exhaust cell.
                sender.SetData(e.Row, SelectTextMatrixIndex.gcintSelectIdx_NeedQ, _
                               Format(w_sngVentSU, "0.00"))

                Call basReadRoomDataSen.CalcEffect()

            Case 14 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

            Case 20 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                Call basReadRoomDataSen.CalcEffect()

            Case 43 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
        End Select
    End Sub

    ''' <summary>
    ''' Clears mintNotSelect, so the flag is 1 only between BeforeResizeColumn and this event.
    ''' </summary>
    Private Sub flexSelect_AfterResizeColumn(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flexSelect.AfterResizeColumn
        '//=========================================================================================
        '//  機能      : フレックスグリッドの列幅変更時イベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        mintNotSelect = 0

    End Sub
    ''' <summary>
    ''' Works as a whitelist. Only the branches that set Cancel to False leave a cell editable, and
    ''' Case Else cancels every other column. Some branches also seed a default into an empty cell
    ''' before the editor opens, so the editor and the later AfterEdit both start from that value.
    ''' </summary>
    Private Sub flexSelect_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flexSelect.BeforeEdit
        '//=========================================================================================
        '//  機能      : フレックスグリッドののBeforeEditイベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        '***************************************
        'Ａ０８　フードタイプ表題の入力を不許可にする
        Select Case e.Row
            ' Rows 0 to 2 are compared without the column offset and are blocked before any column
            ' test is made.
            Case 0, _
                 1, _
                 2

                e.Cancel = True
                Exit Sub
        End Select
        '***********************************

        Select Case e.Col
            Case 1
                '１
                e.Cancel = True
            Case 2
                '２
                e.Cancel = True
            Case 3 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                '品番（コード）
                e.Cancel = True
            Case 11 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                'Ｐ列　台数
                If basCommon.CIntSafty(sender(e.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) <> 0 Then
                    e.Cancel = True
                Else
                    ' When this cell reads as zero and the row's RoomIDSub is 0, it is filled with
                    ' L_W.Vent before editing starts.
                    If basCommon.CSngSafty(sender(e.Row, e.Col)) = 0 Then
                        'Ａ４１の風量がゼロの場合標準の数値をセット
                        '2017 / 06.21
                        sender.SetData(e.Row, e.Col, basFanPlanning.L_W.Vent)
                    End If

                    e.Cancel = False
                End If
            ' Columns 7, 8 and 11 (plus the offset) open only on rows whose RoomIDSub reads as 0;
            ' any non-zero value locks the cell.
            Case 7 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                ''Ｕ列
                If basCommon.CIntSafty(sender(e.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) <> 0 Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Case 8 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                ''Ｖ列
                If basCommon.CIntSafty(sender(e.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) <> 0 Then
                    e.Cancel = True
                Else

                    ' Same default as in AfterEdit: 2.50, replaced by L_W.RoomHeight when that is
                    ' non-zero. It is applied here so the editor opens with the height that will
                    ' be used.
                    If basCommon.CSngSafty(sender(e.Row, e.Col)) = 0 Then
                        sender.SetData(e.Row, e.Col, "2.50")
                        If basFanPlanning.L_W.RoomHeight <> 0 Then
                            sender.SetData(e.Row, e.Col, _
                                          basCommon.CSngSafty(CStr(basFanPlanning.L_W.RoomHeight)))
                        End If
                    End If

                    e.Cancel = False
                End If
            Case 14 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                e.Cancel = True


            Case 31 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                e.Cancel = True

            Case 0 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                e.Cancel = True

            Case 43 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                '設置する
                e.Cancel = False

            ' Columns 1 and 2, columns 0, 3, 14 and 31 (plus the offset) and every unlisted column
            ' end up read-only.
            Case Else
                e.Cancel = True

        End Select
    End Sub
    ''' <summary>
    ''' Tests the grid's current column, not the column being resized. It raises mintNotSelect only
    ''' when the current cell is in columns 22 to 27, 29 or 30 (plus the offset), which are the same
    ''' columns whose double-click opens the part-number dialog.
    ''' </summary>
    Private Sub flexSelect_BeforeResizeColumn(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flexSelect.BeforeResizeColumn
        '//=========================================================================================
        '//  機能      : フレックスグリッドの列幅変更時イベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        Select Case flexSelect.Col
            Case 22 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList To _
                 27 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
             29 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
             30 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                mintNotSelect = 1
        End Select
    End Sub

    ''' <summary>
    ''' Switches the input method when the current cell moves into or out of column 43 (plus the
    ''' offset).
    ''' </summary>
    Private Sub flexSelect_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flexSelect.BeforeRowColChange
        '//=========================================================================================
        '//  機能      : フレックスグリッドののBeforeRowColChangeイベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        If e.OldRange.c1 = 43 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList And _
           e.NewRange.c1 <> 43 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList Then
            flexSelect.ImeMode = Windows.Forms.ImeMode.NoControl
        End If

        ' This test follows the leave test, so a move that goes from column 43 to column 43 keeps
        ' the IME on.
        If e.NewRange.c1 = 43 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList Then
            '設置する
            flexSelect.ImeMode = Windows.Forms.ImeMode.[On]
        End If

    End Sub
    Private Sub flexSelect_ChangeEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexSelect.ChangeEdit
        '//=========================================================================================
        '//  機能      : フレックスグリッドの値変更時イベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        Select Case flexSelect.Col
            Case 2 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                '設置台数
            Case 3 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                ' While column 3 (plus the offset) is being edited, every text change moves the
                ' current column one to the right.
                flexSelect.Col = flexSelect.Col + 1
        End Select
    End Sub
    Private Sub flexSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexSelect.Click
        '//=========================================================================================
        '//  機能      : フレックスグリッドのクリックイベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        Select Case flexSelect.Row
            ' These header rows are compared with the offset added, unlike the fixed 0 to 2 used
            ' in BeforeEdit. A click there does nothing.
            Case 0 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                1 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                2 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

            Case Else
                ' A single click starts editing only in columns 7, 8 and 43 (plus the offset); the
                ' other listed columns are matched but do nothing.
                Select Case flexSelect.Col
                    Case 22 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         23 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         24 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         25 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         26 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         27 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         29 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         30 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                    Case 31 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                    Case 7 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        'Ｕ列
                        sender.StartEditing()

                    Case 8 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        'Ｖ列
                        sender.StartEditing()

                    Case 14 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                    Case 43 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        'Ａ４８列
                        sender.StartEditing()
                End Select
        End Select

    End Sub

    Private Sub flexSelect_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexSelect.DoubleClick
        '//=========================================================================================
        '//  機能      : フレックスグリッドのダブルクリックイベント処理を行う
        '//  返り値    : なし
        '//  機能説明  :
        '//  備考      :
        '//=========================================================================================

        Select Case flexSelect.Row
            Case 0 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                 1 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                 2 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                '2016.08.12
            Case Else
                Select Case flexSelect.Col
                    ' For data rows, double-clicking any of these columns runs cmdHinban_Click as
                    ' if button cmdHinban_0 were pressed. It is skipped while mintNotSelect is 1,
                    ' that is, between the resize events.
                    Case 22 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         23 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         24 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         25 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         26 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         27 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         29 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList, _
                         30 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList

                        '2016.08.11 
                        If mintNotSelect = 1 Then Exit Sub
                        Call cmdHinban_Click(cmdHinban_0, New System.EventArgs())
                    Case 31 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        '１次標準整理
                    Case 7 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        ''Ｕ列
                        sender.StartEditing()
                    Case 8 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        ''Ｖ列
                        sender.StartEditing()
                    Case 14 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        ''Ａ１６
                    Case 43 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList
                        'Ａ48
                        sender.StartEditing()
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Shows diaKiki modally and disposes it. The grid is then either rebuilt or only re-evaluated,
    ''' depending on mstrKikiChg. After that, the neck column is refilled in both grids and the
    ''' required columns are painted red.
    ''' </summary>
    Private Sub cmdKikiInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKikiInit.Click
        '機器表hikae
        diaKiki.ShowDialog()
        diaKiki.Dispose()

        ' setNowBaseFlg is called only when the global switch differs from the stored one, and the
        ' stored copy is updated first.
        If basKikiBaseSet.mintNowBase_HinbanSw <> basFanPlanning.gintHinbanSw Then
            basKikiBaseSet.mintNowBase_HinbanSw = basFanPlanning.gintHinbanSw
            Call basKikiBaseSet.setNowBaseFlg(basFanPlanning.gintHinbanSw)
        End If

        Dim w_intDelR As Short

        ' The flag is cleared before the rebuild. The loop removes every data row whose column 41
        ' (plus the offset) value is above 50, working from the last row up to row 3. Walking
        ' backwards keeps the indexes of rows not yet visited valid after each RemoveItem.
        If mstrKikiChg = 1 Then
            mstrKikiChg = 0

            '機器表の再計算を行う
            For w_intDelR = flexSelect.Rows.Count - 1 To 3 Step -1
                '2016/04/25
                If flexSelect.Item(w_intDelR, 41 + basFanPlanning.gintStartCelNum.intStartCelNum_RoomList) > 50 Then flexSelect.RemoveItem(w_intDelR)
            Next

            ' DoEvents lets the message frame paint before the long AutoHinbanNew call blocks the
            ' UI thread.
            fraMess.Visible = True
            Call fraMess.BringToFront()
            System.Windows.Forms.Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor

            Call basReadRoomDataSen.AutoHinbanNew()

            'flexSelect数変化
            mintAutoSwFlg = 1
            ' mintAutoSwFlg is 1 only for the duration of this synchronous PerformClick, so the
            ' cmdSWFlg handler can tell that this click came from here.
            Call cmdSWFlg.PerformClick()
            mintAutoSwFlg = 0

            fraMess.Visible = False
            Me.Cursor = Cursors.Default

        Else
            ' When the dialog reported no change, the rows are kept and only CalcEffect is rerun.
            Call basReadRoomDataSen.CalcEffect()
        End If

        'Ａ０８ねっくを表示
        Dim w_strSubVal As String
        Dim w_intR As Short

        w_strSubVal = ""
        w_intR = 0

        ' For each data row, from row 3 on, column 28 (plus the offset) is derived from the
        ' trimmed text of column 26 through basSetData.GetHood_OEM. With only three rows the loop
        ' body never runs.
        For w_intR = 3 To flexSelect.Rows.Count - 1
            w_strSubVal = Trim(CStr(flexSelect.Item(w_intR, 26 + gintStartCelNum.intStartCelNum_RoomList)))
            flexSelect.Item(w_intR, 28 + gintStartCelNum.intStartCelNum_RoomList) = basSetData.GetHood_OEM(w_strSubVal)
        Next

        ' flexOther gets the same mapping from column 9 to column 11, starting at row 1, so it has
        ' a single header row.
        For w_intR = 1 To flexOther.Rows.Count - 1
            w_strSubVal = Trim(CStr(flexOther.Item(w_intR, 9)))
            flexOther.Item(w_intR, 11) = basSetData.GetHood_OEM(w_strSubVal)
        Next

        'Ａ０８のネックの赤表示
        'Ａ０９，Ａ１３の必須を赤表示

        If flexSelect.Rows.Count = 3 Then
            'データが無い
        Else
            ' Paints column 28 red for rows 3 to the last row. This is skipped when the grid holds
            ' only its three header rows, because the range would then end above its start.
            Dim w_csStyle1 As CellStyle
            Dim w_crStyle1 As CellRange

            w_csStyle1 = flexSelect.Styles.Add("Red")
            w_csStyle1.ForeColor = System.Drawing.Color.Red

            w_crStyle1 = flexSelect.GetCellRange(3, 28, flexSelect.Rows.Count - 1, 28)
            w_crStyle1.Style = w_csStyle1
        End If


        'Ａ６２の必須素赤くする

        If flexOther.Rows.Count = 1 Then
            'データ無し
            Exit Sub
        End If

        ' When flexOther has data rows, its column 11 is painted red for rows 1 to the last row.
        ' The early Exit Sub above covers the case where it holds only its header row.
        Dim w_csStyle4 As CellStyle
        Dim w_crStyle4 As CellRange

        w_csStyle4 = flexOther.Styles.Add("Red")
        w_csStyle4.ForeColor = System.Drawing.Color.Red

        w_crStyle4 = flexOther.GetCellRange(1, 11, flexOther.Rows.Count - 1, 11)
        w_crStyle4.Style = w_csStyle4


    End Sub

End Class
