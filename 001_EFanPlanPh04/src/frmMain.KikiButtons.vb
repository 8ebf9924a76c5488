' Handles the buttons that clear, add and delete equipment rows in the flexSelect grid, and the
' Save button. When flexOther is visible (the recalculation-only screen), each row handler passes
' the click to its "_1" counterpart instead; for Clear this happens only when mintAutoStartSw is
' not 1. Rows of one room share a room ID, and a sub ID tells a room's base row (0) from the rows
' added under it. Adding a row renumbers the room's later rows and moves their tblDuctPipe and
' tblDuctPipeMulti records to match, through the shared gcmd command. Save blanks "#" placeholder
' cells and then shows frmSave.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Either removes the current row or blanks its equipment columns. Removal happens only when
    ''' mintAutoStartSw is not 1 and the row's sub ID is above 50. Rows with lower sub IDs, and
    ''' every row when mintAutoStartSw is 1, keep their place and lose their values instead.
    ''' </summary>
    Private Sub cmdKikiCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKikiCls.Click
        If mintAutoStartSw <> 1 Then
            If flexOther.Visible = True Then '再計算専用画面のとき
                cmdKikiCls_1_Click("cmdKikiCls_1", New System.EventArgs())
                Exit Sub
            End If

        End If

        'Sheet2の操作対象行を特定する
        Dim intNowRow As Short = flexSelect.Row
        Dim intRoomID As Short = CIntSafty(flexSelect.Item(intNowRow, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
        Dim intRoomIDSub As Short = CIntSafty(flexSelect.Item(intNowRow, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))

        '機器行クリアの場合:条件　この行は部屋追加で作られた（非個別空調機の）行か
        If mintAutoStartSw <> 1 Then
            If intRoomIDSub > 50 Then  '非個別空調機の場合は行を削除する
                ' After the removal, intNowRow - 1 is the row that was above the removed one.
                flexSelect.Rows.Remove(intNowRow)

                'カレント行より上の行で、部屋IDがが～で機器ID=1のもの→選択色を普通に戻す
                If CIntSafty(flexSelect.Item(intNowRow - 1, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) = 0 Then
                    Dim objPatBack As C1.Win.C1FlexGrid.CellStyle
                    objPatBack = flexSelect.Styles.Add("Black")
                    objPatBack.ForeColor = System.Drawing.Color.Black

                    Dim objCellRng1 As C1.Win.C1FlexGrid.CellRange
                    objCellRng1 = flexSelect.GetCellRange(intNowRow - 1, 4, intNowRow - 1, 15)
                    objCellRng1.Style = objPatBack
                End If

                CalcEffect()  '表示の計算結果をクリア

                flexSelect.Focus()
                Exit Sub
            End If

        End If

        '機器行クリアの場合:非個別空調機以外の時
        flexSelect.Item(flexSelect.Row, 16) = 0
        flexSelect.Item(flexSelect.Row, 17) = 0
        flexSelect.Item(flexSelect.Row, 18) = 0
        flexSelect.Item(flexSelect.Row, 22) = ""
        flexSelect.Item(flexSelect.Row, 23) = ""
        flexSelect.Item(flexSelect.Row, 24) = 0
        flexSelect.Item(flexSelect.Row, 37) = ""
        flexSelect.Item(flexSelect.Row, 25) = ""
        flexSelect.Item(flexSelect.Row, 26) = ""
        flexSelect.Item(flexSelect.Row, 27) = 0
        flexSelect.Item(flexSelect.Row, 38) = ""
        flexSelect.Item(flexSelect.Row, 29) = ""
        flexSelect.Item(flexSelect.Row, 30) = ""
        flexSelect.Item(flexSelect.Row, 31) = 0
        flexSelect.Item(flexSelect.Row, 39) = ""
        flexSelect.Item(flexSelect.Row, 34) = ""
        flexSelect.Item(flexSelect.Row, 35) = ""
        flexSelect.Item(flexSelect.Row, 40) = 0
        flexSelect.Item(flexSelect.Row, 19) = ""
        flexSelect.Item(flexSelect.Row, 20) = ""
        flexSelect.Item(flexSelect.Row, 42) = 0
        flexSelect.Item(flexSelect.Row, 21) = ""
        flexSelect.Item(flexSelect.Row, 48) = 0
        flexSelect.Item(flexSelect.Row, 51) = ""
        flexSelect.Item(flexSelect.Row, 52) = ""
        flexSelect.Item(flexSelect.Row, 53) = ""
        flexSelect.Item(flexSelect.Row, 54) = ""
        flexSelect.Item(flexSelect.Row, 55) = 0
        CalcEffect()
    End Sub
    Private Sub cmdAddKiki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddKiki.Click
        Dim strMessage As String


        If flexOther.Visible = True Then '再計算専用画面のとき
            cmdAddKiki_1_Click("cmdAddKiki_1", New System.EventArgs())
            Exit Sub
        End If

        '個別空調機数、非個別空調機数を数える前半　　Start-----------

        Dim intKobetsuCnt As Short = 0  '個別空調機数
        Dim intNonKoCnt As Short = 0    '非個別空調機数


        Dim strFanKbn As String = ""
        ' Counts from row 3 down, split by whether column 0 is "個別". Only the count for the
        ' current row's kind is checked against the 300 limit. For example, with 300 "個別" rows and
        ' the cursor on a "個別" row, 300 + 1 > 300 and the add is refused.
        For iii As Short = 3 To flexSelect.Rows.Count - 1  '2006/02/23 機器2行目以降を数える(3END2→3)
            strFanKbn = flexSelect.Item(iii, 0)
            Select Case strFanKbn
                Case "個別"
                    intKobetsuCnt = intKobetsuCnt + 1
                Case Else
                    intNonKoCnt = intNonKoCnt + 1
            End Select
        Next

        Dim intRowCnt As Short = 0
        strFanKbn = flexSelect.Item(flexSelect.Row, 0)
        Select Case strFanKbn  '追加する行が、個別空調機の場合空調機数に加える
            Case "個別"
                intRowCnt = intKobetsuCnt
            Case Else
                intRowCnt = intNonKoCnt
        End Select


        If intRowCnt + 1 > 300 Then  '2006/10/19 (149→300）
            strMessage = "これ以上機器行の追加はできません。（機器行MAX 300）" & vbCrLf _
                & "　　現在の機器数：" & CStr(intRowCnt)
            MsgBox(strMessage, MsgBoxStyle.Exclamation, "機器追加")
            Exit Sub
        End If

        ' A value of 3 in column 46 marks a row that may not receive equipment.
        If flexSelect.Item(flexSelect.Row, 46) = 3 Then  '2006/06/28'換気対象(全体)には機器を追加できないように
            strMessage = "「換気対象(全体)」には機器を追加できません。"
            MsgBox(strMessage, MsgBoxStyle.Exclamation, "部屋コピー")
            Exit Sub
        End If


        'Sheet2のカレント行を取得
        Dim intNowRow As Short = flexSelect.Row
        Dim intRoomID As Short = CIntSafty(flexSelect.Item(intNowRow, SelectTextMatrixIndex.gcintSelectIdx_RoomID))

        '次の行にコピー元の行をコピーする

        flexSelect.Rows.Insert(intNowRow + 1)
        intNowRow = intNowRow + 1

        For iii As Short = 0 To 15
            flexSelect.SetData(intNowRow, iii, flexSelect.GetData(intNowRow - 1, iii))
        Next

        flexSelect.SetData(intNowRow, 36, flexSelect.GetData(intNowRow - 1, 36))
        flexSelect.Item(intNowRow, 0) = flexSelect.Item(intNowRow - 1, 0)        '種別
        flexSelect.Item(intNowRow, 45) = flexSelect.Item(intNowRow - 1, 45)      '機器ID
        flexSelect.Item(intNowRow, 46) = flexSelect.Item(intNowRow - 1, 46)      '計算区分
        flexSelect.Item(intNowRow, 47) = flexSelect.Item(intNowRow - 1, 47)      '住戸区分
        flexSelect.Item(intNowRow, 49) = flexSelect.Item(intNowRow - 1, 49)      '機器単位計算区分


        '機器行追加の場合:非個別空調機の場合、非個別空調機数を加えて、非個別空調機IDを求める。
        Dim intRoomIDSub As Short = CIntSafty(flexSelect.Item(intNowRow - 1, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))


        ' When the source row's sub ID is above 50, the search walks upward from the row above the
        ' source while the room ID matches, and takes the first sub ID below 50 as the base. If
        ' the room changes or row 3 is passed first, the base stays the source's own value.
        ' Example: the rooms rows have subs 0, 1 and 2, then 51; adding from the 51 row gives base
        ' 2, so the new row gets 3.
        If intRoomIDSub > 50 Then
            '2006/02/20 挿入行の上にある同じ部屋の機器行に同じ機器一覧の機器がある場合は、
            '部屋内機器N0を飛ばすため、intKiki_No = intKiki_No +1 する。（0EdPh01 5/22）
            For iii As Short = (intNowRow - 2) To 3 Step -1    '2006/02/23 2行目以降→図中の2行目以降
                If CIntSafty(flexSelect.Item(iii, SelectTextMatrixIndex.gcintSelectIdx_RoomID)) <> intRoomID Then  '新しい部屋になった場合の処理
                    Exit For
                End If
                If CIntSafty(flexSelect.Item(iii, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) < 50 Then       '非個別行を探す
                    intRoomIDSub = CIntSafty(flexSelect.Item(iii, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))  '機器行IDを取得
                    Exit For
                End If
            Next iii

        End If

        ' The new row's sub ID is the base plus 1. Its quantity columns are zeroed, and cyan text
        ' on columns 4 to 15 marks it as an added row.
        intRoomIDSub = intRoomIDSub + 1
        flexSelect.Item(intNowRow, 41) = intRoomIDSub
        flexSelect.SetData(intNowRow, 5, 0)
        flexSelect.SetData(intNowRow, 6, 0)
        flexSelect.SetData(intNowRow, 7, 0)
        flexSelect.SetData(intNowRow, 8, 0)
        flexSelect.SetData(intNowRow, 9, 0)
        flexSelect.SetData(intNowRow, 11, 0)
        flexSelect.SetData(intNowRow, 14, 0)
        Dim objCellStyle As CellStyle
        objCellStyle = flexSelect.Styles.Add("Cyan")

        objCellStyle.ForeColor = System.Drawing.Color.Cyan
        Dim objCellRange2 As CellRange

        objCellRange2 = flexSelect.GetCellRange(intNowRow, 4, intNowRow, 15)

        objCellRange2.Style = objCellStyle

        '前行も替える
        If intRoomIDSub = 1 Then
            Dim objCellStyle2 As CellStyle
            objCellStyle2 = flexSelect.Styles.Add("Blue")

            objCellStyle2.ForeColor = System.Drawing.Color.Blue
            Dim objCellRange3 As CellRange

            objCellRange3 = flexSelect.GetCellRange(intNowRow - 1, 4, intNowRow - 1, 15)

            objCellRange3.Style = objCellStyle2
        End If


        '2006/02/16 挿入行に続く行に、同じ機器一覧の機器がある場合は、
        '部屋内機器N0を飛ばすため、intKiki_No = intKiki_No +1 する。（0EdPh01 5/22）

        Dim intKiki_No As Short = 0
        ' Every later row whose column 10 equals the room ID gets the next sub ID in turn.
        ' Example: the new row takes 2, and the following rows 2 and 3 become 3 and 4.
        For iii As Short = (intNowRow + 1) To flexSelect.Rows.Count - 1
            If flexSelect.Item(iii, 10) = intRoomID Then        '部屋IDが一致の行
                intKiki_No = CShort(flexSelect.Item(iii, 41))

                ' Only rows with 1 in column 42 have their duct records moved. Each reader is
                ' closed before the next statement runs on the shared gcmd.
                If flexSelect.Item(iii, 42) = 1 Then '機器数1:単数

                    gcmd.CommandText = "select * from tblDuctPipe  WHERE RoomID=" & intRoomID & " AND RoomIDSub=" & intKiki_No
                    gdbRD = gcmd.ExecuteReader()

                    Dim blnRecord As Boolean = gdbRD.HasRows
                    gdbRD.Close()

                    If blnRecord = True Then
                        ' Because & binds more loosely than +, the text reads "-" followed by the
                        ' new number. For example, old sub 2 and intRoomIDSub 2 give RoomIDSub=-3.
                        gcmd.CommandText = "Update tblDuctPipe  SET RoomIDSub=-" & intRoomIDSub + 1 & " WHERE RoomID=" & intRoomID & " AND RoomIDSub=" & intKiki_No

                        gcmd.ExecuteNonQuery()
                    End If
                    gcmd.CommandText = "select * from tblDuctPipeMulti  WHERE RoomID=" & intRoomID & " AND RoomIDSub=" & intKiki_No
                    gdbRD = gcmd.ExecuteReader()

                    blnRecord = gdbRD.HasRows
                    gdbRD.Close()

                    If blnRecord = True Then
                        gcmd.CommandText = "Update tblDuctPipeMulti  SET RoomIDSub=-" & intRoomIDSub + 1 & " WHERE RoomID=" & intRoomID & " AND RoomIDSub=" & intKiki_No

                        gcmd.ExecuteNonQuery()
                    End If
                End If

                flexSelect.Item(iii, 41) = intRoomIDSub + 1
                intRoomIDSub = intRoomIDSub + 1
            End If
        Next iii
        ' The records were moved to the negated new numbers above, so a record already moved is
        ' not caught again by the next row's update. Here they take their new numbers.
        gcmd.Parameters.Clear()
        gcmd.CommandText = "Update tblDuctPipe  SET RoomIDSub=-RoomIDSub WHERE RoomID=? AND RoomIDSub<0"
        gcmd.Parameters.AddWithValue("RoomID", intRoomID)
        gcmd.ExecuteNonQuery()
        ' The same RoomID parameter is reused for the second table. It is cleared afterwards so
        ' later text-only commands on gcmd run without it.
        gcmd.CommandText = "Update tblDuctPipeMulti  SET RoomIDSub=-RoomIDSub WHERE RoomID=? AND RoomIDSub<0"
        gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()
        flexSelect.Focus()

    End Sub
    ''' <summary>
    ''' Deletes only rows added under a room, meaning sub IDs 1 to 50. The base row (0) and rows
    ''' above 50 are refused with a message. Later rows keep their sub IDs, and the database is not
    ''' touched here.
    ''' </summary>
    Private Sub cmdDelKiki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelKiki.Click

        Dim objCellRange As C1.Win.C1FlexGrid.CellRange


        If flexOther.Visible = True Then '再計算専用画面のとき
            cmdDelKiki_1_Click("cmdDelKiki_1", New System.EventArgs())
            Exit Sub
        End If

        'Sheet2の操作対象行を特定する
        Dim intNowRow As Short = flexSelect.Row
        Dim intRoomID As Short = CIntSafty(flexSelect.Item(intNowRow, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
        Dim intRoomIDSub As Short = CIntSafty(flexSelect.Item(intNowRow, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))

        '機器行追加の場合:非個別空調機の時以外は操作をしない
        If intRoomIDSub = 0 Or intRoomIDSub > 50 Then
            MsgBox("選択行は機器追加したものではありません。", MsgBoxStyle.Exclamation, "追加機器削除")
            flexSelect.Focus()
            Exit Sub
        Else
            flexSelect.Rows.Remove(intNowRow)
            CalcEffect()  '表示の計算結果をクリア

            'カレント行より上の行で、部屋IDがが～で機器ID=1のもの→選択色を普通に戻す
            If CIntSafty(flexSelect.Item(intNowRow - 1, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) = 0 Then
                Dim objPatBack As C1.Win.C1FlexGrid.CellStyle
                objPatBack = flexSelect.Styles.Add("Black")
                objPatBack.ForeColor = System.Drawing.Color.Black


                objCellRange = flexSelect.GetCellRange(intNowRow - 1, 4, intNowRow - 1, 15)
                objCellRange.Style = objPatBack
            End If

            flexSelect.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves the screens through frmSave. If ProcessPageOutSelect reports a failure, the user may
    ''' stop here; the default button is No.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim blnRet As Boolean
        Dim iii As Short
        Dim strFileName As String
        Dim bytRet As Short
        Dim strMsg As String
        Dim intflexSelectBottom As Short
        Dim intflexOtherBottom As Short

        blnRet = ProcessPageOutSelect()

        If Not blnRet Then
            strMsg = "機器設定画面のデータが正常に保存できません。" & vbCrLf & "　「保存」処理を継続しますか？"
            If MsgBox(strMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "保存") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        '支配変化した可能性のあるセルの中で、明示的に設定された変数値（サンプル値）が残っているものを、定義なしにする

        intflexSelectBottom = flexSelect.Rows.Count - 1
        ' Any "#" left in flexSelect columns 22 and 23 (from row 3 on) or in flexOther columns 5
        ' and 6 (from row 1 on) is replaced with "" before saving.
        For iii = 3 To intflexSelectBottom  '2006/02/23 flexSelectに機器一覧が無い場合は

            If Trim(flexSelect.Item(iii, 23)) = "#" Then
                flexSelect.Item(iii, 23) = ""
            End If

            If Trim(flexSelect.Item(iii, 22)) = "#" Then
                flexSelect.Item(iii, 22) = ""
            End If
        Next

        intflexOtherBottom = flexOther.Rows.Count - 1  '2006/02/23
        For iii = 1 To intflexOtherBottom  '2006/02/23
            If Trim(flexOther.Item(iii, 6)) = "#" Then
                flexOther.Item(iii, 6) = ""             '名称
            End If

            If Trim(flexOther.Item(iii, 5)) = "#" Then
                flexOther.Item(iii, 5) = ""     '種類
            End If
        Next

        ' The control number is kept before the dialog so that a change made in frmSave can be
        ' detected afterwards.
        strFileName = Trim(L_W.KanriNo)  '管理NOをsave前に保存

        bytRet = CShort(frmSave.ShowDialog())
        ' DialogResult.Cancel and MsgBoxResult.Cancel share the value 2, so this comparison
        ' detects a cancelled dialog. The title is rebuilt only when the control number changed,
        ' and the name is added only if it is not blank.
        If bytRet <> MsgBoxResult.Cancel Then
            If strFileName <> Trim(L_W.KanriNo) Then  'かんりNo変更あり？
                Me.Text = "V-upⅢ いい換気プラン - 機器選定"
                Me.Text = Me.Text & " - (" & L_W.KanriNo & ")"

                If Trim(L_W.Kenmei) <> "" Then Me.Text = Me.Text & " - " & L_W.Kenmei
            End If
        End If

        frmSave.Dispose()


    End Sub
End Class
