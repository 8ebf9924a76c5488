' Checks and saves the screen's state before moving on to the "5. プラン出力" step, returning True only
' when every check passes and the user cancels no warning. It first requires a plan, then checks
' the hinban column of flexOther and warns about any non-compliant area or 個別 room. It then
' records the plan-group change on L_W, writes the judge flags and updates the room data, and
' copies the grid hinbans into tblZukei. When gintHanreiLabel_Chk is 1, it compares the current
' grids with flexSelectOrg/flexOtherOrg and deletes the legend labels if anything differs. All SQL
' goes through the shared gcmd/gdbRD, and each reader is closed before the next command runs.
Imports EFanPlanPh04.basFanPlanning.SelectTextMatrixIndex
Imports EFanPlanPh04.basFanPlanning.OtherTextMatrixIndex
Partial Public Class frmMain

    Inherits System.Windows.Forms.Form
    '--------------------------------------------------------------------------------
    '   機能      :「５．プラン出力」処理の前処理(指定された状態になっているかチェック)
    '   返り値    :True = ok / False = 異常あり
    '   機能説明  :1.プランが未設定なら、エラー終了
    '               2.プランの設定状態に変更がある場合、歪曲ダンパー取付対象確認
    '                   画面を表示して戻り値を返す
    '             :3.「風量設定」タブから「５．プラン出力」に移った時の状態チェック
    '--------------------------------------------------------------------------------
    Public Function ProcessPageOutSelect() As Boolean

        ' The value (0 or 1) is written to tblBukken.Judge_Sw further down.
        Dim intSw As Short                 '換気回数が不適合の部屋があった時に1とする
        '個別機器で「不適合」が出ていた場合の処理追加(2004/9/9)
        Dim i, j, intDel_Chk, intAreaNo, intShitei_Chk, intRooIDSub, intZumenID, intKikiType, intGroopNo, intBukkenFlg As Short
        ' Used first as the 0/1 flag for airflow non-compliance (saved as Judge_SwQ), then reused
        ' as the room ID in the later loops.
        Dim intRooID As Integer
        Dim strHinban, strHinbanIn, strNote As String

        Dim strDimmy_P As String

        'デフォルト
        ProcessPageOutSelect = False

        'プランを設定していない場合

        If L_W.PlanNo = 0 Or L_W.PlanName = "" Then
            MsgBox("プランが設定されていません。" & vbCrLf & "プランを設定して下さい。", MsgBoxStyle.Exclamation, "ﾃﾞｰﾀ登録")
            Exit Function
        End If

        i = 0

        '風量単位のその他機器でチェックがない場合の対応
        intShitei_Chk = 0
        If optZyouji_1.Enabled = True Then
            For i = 1 To flexOther.Rows.Count - 1
                ' A row is counted only when column 0 or 1 is non-blank and column 6 (hinban) is
                ' also non-blank.
                If Not Trim(flexOther.Item(i, 0)) = "" Or Not Trim(flexOther.Item(i, 1)) = "" Then
                    If Trim(flexOther.Item(i, 6)) = "" Then
                    Else
                        intShitei_Chk = intShitei_Chk + 1
                    End If
                End If
            Next
            ' Compared against every data row, blank rows included, so any row without a hinban
            ' brings up the dialog. For example, 4 data rows with 3 hinbans gives 3 < 4.
            If intShitei_Chk < (flexOther.Rows.Count - 1) Then
                ' Cancel returns False, and mintKyokuChk_OK = 1 also returns False after selecting
                ' optZyouji_1 and focusing flexOther. Any other result disposes the dialog and
                ' carries on.
                If diaKyokuChk.ShowDialog() = DialogResult.Cancel Then           'cancel
                    diaKyokuChk.Dispose()
                    Exit Function
                ElseIf diaKyokuChk.mintKyokuChk_OK = 1 Then       'チェックあり
                    diaKyokuChk.Dispose()
                    optZyouji_1.Checked = True
                    flexOther.Focus()
                    Exit Function                   'コード変更(2018/05/25)
                End If
                diaKyokuChk.Dispose()
            End If
        End If

        intSw = 0
        intRooID = 0

        'VER3.1_Sw追加(2003/11/25)変更(2004/1/8)
        For intAreaNo = 1 To gintMaxAreaNo
            ' Area_Data is zero-based while area numbers run from 1, and the message shows the
            ' 1-based number. OK moves on to the next area, and Cancel returns False before
            ' anything is written.
            If Area_Data(intAreaNo - 1).Kekka_Kaisu = 1 Then
                intSw = 1
                If MsgBox("換気回数が不適合です。" & vbCrLf & "　ご確認下さい。(共用" & intAreaNo & ")", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "ﾃﾞｰﾀ登録") = MsgBoxResult.Cancel Then
                    'Cancel の場合
                    Exit Function
                End If
            End If
        Next intAreaNo

        intRooID = 0
        For intAreaNo = 1 To gintMaxAreaNo
            ' Each area with Kekka_Kanki = 1 gets its own prompt, and the flag is kept in intRooID
            ' for Judge_SwQ.
            If Area_Data(intAreaNo - 1).Kekka_Kanki = 1 Then
                intRooID = 1
                If MsgBox("風量が不適合です。" & vbCrLf & "　ご確認下さい。(共用" & intAreaNo & ")", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "ﾃﾞｰﾀ登録") = MsgBoxResult.Cancel Then
                    'Cancel の場合
                    Exit Function
                End If
            End If
        Next intAreaNo

        '個別機器で「不適合」が出ている場合の確認(2004/9/9)
        For i = 3 To flexSelect.Rows.Count - 1
            ' The first three grid rows are skipped. A 個別 row with 不適合 in column 19 sets the same
            ' Judge_SwQ flag as the area airflow check.
            If flexSelect.Item(i, 0) = "個別" Then
                If flexSelect.Item(i, 19) = "不適合" Then
                    intRooID = 1
                    If MsgBox("換気風量判定が「不適合」となる「個別」の部屋があります。" & vbCrLf & "　ご確認下さい。(個別)", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "ﾃﾞｰﾀ登録") = MsgBoxResult.Cancel Then
                        'Cancel の場合
                        Exit Function
                    End If
                End If
            End If
        Next

        intDel_Chk = 0
        ' intDel_Chk becomes 1 when the plan group is set for the first time to a value other than
        ' 1, or when it differs from the previous group. For example, Pre 0 and group 1 gives 0,
        ' while Pre 2 and group 3 gives 1 and PlanFlg "chg".
        If L_W.PlanGroupNoPre = 0 Then
            If L_W.PlanGroupNo = 1 Then
                intDel_Chk = 0
            Else
                intDel_Chk = 1
            End If
        Else
            If L_W.PlanGroupNoPre = L_W.PlanGroupNo Then
            Else
                L_W.PlanFlg = "chg"
                intDel_Chk = 1
            End If
        End If

        '参考出ない物量は再設定が必要(2013/12/19)
        If L_W.PlanGroupNo > 1 Or (L_W.PlanGroupNo = 1 And L_W.PlanGroupNoPre > 1) Then
            Call SetSankouOutLocal()
        End If
        ' After this line, later calls see no group change until PlanGroupNo changes again.
        L_W.PlanGroupNoPre = L_W.PlanGroupNo


        'プランが切り替わった時／未設定から設定した時
        If intDel_Chk = 1 Then
            strNote = ""
            ' Group 1 reads the PES master connection and any other group reads the SP one.
            If L_W.PlanGroupNo = 1 Then
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
            Else
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            End If
            gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate WHERE GroupNo=" & L_W.PlanGroupNo & " ORDER BY RecNo"
            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
            ' Only the first row in RecNo order is used.
            Do Until gdbRDMstHinAuto.Read = False
                strNote = Trim(gdbRDMstHinAuto.Item("KenzaiNote").ToString)
                Exit Do
            Loop
            gdbRDMstHinAuto.Close()
            ' A blank note leaves tblBukken unchanged. The UPDATE has no WHERE, so it sets every
            ' tblBukken row, and any error is ignored.
            If Trim(strNote) = "" Then
            Else
                On Error Resume Next
                gcmd.CommandText = "UPDATE tblBukken set KenzaiNote=?"
                gcmd.Parameters.Clear()
                gcmd.Parameters.AddWithValue("@KenzaiNote", strNote)
                gcmd.ExecuteNonQuery()
                gcmd.Parameters.Clear()
                On Error GoTo 0
            End If
        End If

        On Error Resume Next
        ' Both flags are 0 or 1. A cancelled warning above returns before this point, so nothing
        ' is written in that case.
        gcmd.CommandText = "UPDATE tblBukken set Judge_Sw=" & intSw & " , Judge_SwQ=" & intRooID
        gcmd.ExecuteNonQuery()
        On Error GoTo 0

        '部屋のデータを更新
        If UpdateRoomDataSen() = False Then
            Exit Function
        End If

        intAreaNo = 0
        strHinban = ""
        strHinbanIn = ""
        intDel_Chk = 0
        intRooID = 0
        intRooIDSub = 0
        intBukkenFlg = 0
        intZumenID = 0

        '選択機器の品番がプラン図の登録と異なる場合は更新する
        For intAreaNo = 3 To flexSelect.Rows.Count - 1
            strHinbanIn = Trim(flexSelect.Item(intAreaNo, 23))
            intRooID = CLngSafty(flexSelect.Item(intAreaNo, gcintSelectIdx_RoomID))
            intRooIDSub = CIntSafty(flexSelect.Item(intAreaNo, gcintSelectIdx_RoomIDSub))
            intZumenID = CIntSafty(flexSelect.Item(intAreaNo, gcintSelectIdx_ZumenID))
            intKikiType = 1
            strHinban = ""
            gcmd.CommandText = "Select * from tblZukei WHERE ZumenID=" & intZumenID & " AND ZumenType=" & "1" & " AND RoomID=" & intRooID & " AND RoomIDSub=" & intRooIDSub & " AND KikiType=" & intKikiType
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do Until gdbRD.Read = False
                    strHinban = Trim(gdbRD.Item("Hinban").ToString)
                    Exit Do
                Loop
            End If
            gdbRD.Close()
            strHinbanIn = GetHinban_P(strHinbanIn)  '品番を取得(2013/05/18)
            ' Only existing shapes with a non-blank Hinban are updated, and no shape is inserted.
            ' The UPDATE does not filter on ZumenType, so matching shapes in every drawing type
            ' are changed.
            If strHinban = "" Then
            Else
                If strHinban = strHinbanIn Then
                Else
                    gcmd.CommandText = "UPDATE tblZukei SET Hinban=? WHERE ZumenID=" & intZumenID & " AND RoomID=" & intRooID & " AND RoomIDSub=" & intRooIDSub & " AND KikiType=" & intKikiType
                    gcmd.Parameters.Clear()
                    gcmd.Parameters.AddWithValue("@Hinban", strHinbanIn)
                    gcmd.ExecuteNonQuery()
                    gcmd.Parameters.Clear()
                End If
            End If
        Next intAreaNo

        'その他機器の品番がプラン図の登録と異なる場合は更新する
        For intAreaNo = 1 To flexOther.Rows.Count - 1
            strHinbanIn = Trim(flexOther.Item(intAreaNo, 6))
            intRooID = CLngSafty(flexOther.Item(intAreaNo, gcintOtherIdx_RoomID))
            intRooIDSub = CIntSafty(flexOther.Item(intAreaNo, gcintOtherIdx_RoomIDSub))
            intZumenID = 9
            intKikiType = 2
            strHinban = ""
            gcmd.CommandText = "Select * from tblZukei WHERE RoomID=" & intRooID & " AND RoomIDSub=" & intRooIDSub _
            & " AND ZumenType=" & "1" & " AND KikiType=" & intKikiType
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do Until gdbRD.Read = False
                    strHinban = Trim(gdbRD.Item("Hinban").ToString)
                    Exit Do
                Loop
            End If
            gdbRD.Close()
            strHinbanIn = GetHinban_P(strHinbanIn)
            If strHinban = "" Then
            Else
                If strHinban = strHinbanIn Then
                Else
                    gcmd.CommandText = "UPDATE tblZukei SET Hinban=? WHERE RoomID=" & intRooID & " AND RoomIDSub=" & intRooIDSub _
                    & " AND KikiType=" & intKikiType
                    gcmd.Parameters.Clear()
                    gcmd.Parameters.AddWithValue("@Hinban", strHinbanIn)
                    gcmd.ExecuteNonQuery()
                    gcmd.Parameters.Clear()
                End If
            End If
        Next intAreaNo

        intAreaNo = 1
        ' intAreaNo is reused as the value, giving DuctRASA 0 when optRASA_0 is checked and 1
        ' otherwise. Errors are ignored.
        If optRASA_0.Checked = True Then        '歪曲ダンパー取付
            intAreaNo = 0
        Else
            intAreaNo = 1
        End If
        On Error Resume Next
        gcmd.CommandText = "UPDATE tblBukken set DuctRASA=" & intAreaNo
        gcmd.ExecuteNonQuery()
        On Error GoTo 0


        'プラン出力ボタンを押す前に(5.プラン出力へ遷移する前）にプランの配置状態を変更してプラン出力を押すと
        '凡例ラベルの設置範囲が無効になる不具合修正(2016/07/28)
        If gintHanreiLabel_Chk = 1 Then
            intKikiType = 0
            intGroopNo = 0  '選択機器用シーケンス
            ' Reset here because the variable held a row count earlier.
            intShitei_Chk = 0
            intRooID = 0
            intRooIDSub = 0
            intBukkenFlg = 0
            ' Forward check: each current row must have an original row with the same room and
            ' sub-room and the same hinban and notch. "#" on the current side counts as blank, so
            ' "#" matches a blank original.
            For i = 3 To flexSelect.Rows.Count - 1
                intRooID = CIntSafty(flexSelect.Item(i, gcintSelectIdx_RoomID))
                intRooIDSub = CIntSafty(flexSelect.Item(i, gcintSelectIdx_RoomIDSub))
                strHinbanIn = Trim(flexSelect.Item(i, 23)) '品番
                intGroopNo = CIntSafty(flexSelect.Item(i, gcintSelectIdx_SelectNotch))   'ノッチシーケンス
                If strHinbanIn = "#" Then
                    strHinbanIn = ""
                End If
                intBukkenFlg = 0

                For j = 3 To flexSelectOrg.Rows.Count - 1
                    If CIntSafty(flexSelectOrg.Item(j, gcintSelectIdx_RoomID)) = intRooID Then
                        If CIntSafty(flexSelectOrg.Item(j, gcintSelectIdx_RoomIDSub)) = intRooIDSub Then
                            If Trim(flexSelectOrg.Item(j, 23)) = strHinbanIn Then
                            Else
                                intShitei_Chk = 1
                            End If
                            If CIntSafty(flexSelectOrg.Item(j, gcintSelectIdx_SelectNotch)) = intGroopNo Then
                            Else
                                intShitei_Chk = 1
                            End If
                            intBukkenFlg = 1
                            Exit For
                        End If
                    End If
                Next j
                If intBukkenFlg = 0 Then
                    intShitei_Chk = 1
                End If
                ' The first difference ends the scan. The later loops then stop after one pass,
                ' because they also exit when the flag is 1.
                If intShitei_Chk = 1 Then
                    Exit For
                End If
            Next i
            ' Reverse check, by room IDs only: an original row with no current row means equipment
            ' was removed.
            For j = 3 To flexSelectOrg.Rows.Count - 1
                intRooID = CIntSafty(flexSelectOrg.Item(j, gcintSelectIdx_RoomID))
                intRooIDSub = CIntSafty(flexSelectOrg.Item(j, gcintSelectIdx_RoomIDSub))
                intBukkenFlg = 0
                For i = 3 To flexSelect.Rows.Count - 1
                    If CIntSafty(flexSelect.Item(i, gcintSelectIdx_RoomID)) = intRooID Then
                        If CIntSafty(flexSelect.Item(i, gcintSelectIdx_RoomIDSub)) = intRooIDSub Then
                            intBukkenFlg = 1
                            Exit For
                        End If
                    End If
                Next i
                If intBukkenFlg = 0 Then
                    intShitei_Chk = 1
                End If
                If intShitei_Chk = 1 Then
                    Exit For
                End If
            Next

            'その他機器の場所が全て追加されていない場合も初期からの変更(2015/11/05)
            For i = 1 To flexOther.Rows.Count - 1
                intRooID = CIntSafty(flexOther.Item(i, gcintOtherIdx_RoomID))
                intRooIDSub = CIntSafty(flexOther.Item(i, gcintOtherIdx_RoomIDSub))
                strHinbanIn = Trim(flexOther.Item(i, 6))   '品番
                If strHinbanIn = "#" Then
                    strHinbanIn = ""
                End If
                intBukkenFlg = 0
                For j = 1 To flexOtherOrg.Rows.Count - 1
                    If CIntSafty(flexOtherOrg.Item(j, gcintOtherIdx_RoomID)) = intRooID Then
                        If CIntSafty(flexOtherOrg.Item(j, gcintOtherIdx_RoomIDSub)) = intRooIDSub Then
                            If Trim(flexOtherOrg.Item(j, 6)) = strHinbanIn Then
                            Else
                                intShitei_Chk = 1
                            End If
                            intBukkenFlg = 1
                            Exit For
                        End If
                    End If
                Next
                If intBukkenFlg = 0 Then
                    intShitei_Chk = 1
                End If
                If intShitei_Chk = 1 Then
                    Exit For
                End If
            Next i
            ' Reverse check for other equipment, to catch places that were removed.
            For j = 1 To flexOtherOrg.Rows.Count - 1
                intRooID = CIntSafty(flexOtherOrg.Item(j, gcintOtherIdx_RoomID))
                intRooIDSub = CIntSafty(flexOtherOrg.Item(j, gcintOtherIdx_RoomIDSub))
                intBukkenFlg = 0
                For i = 1 To flexOther.Rows.Count - 1
                    If CIntSafty(flexOther.Item(i, gcintOtherIdx_RoomID)) = intRooID Then
                        If CIntSafty(flexOther.Item(i, gcintOtherIdx_RoomIDSub)) = intRooIDSub Then
                            intBukkenFlg = 1
                            Exit For
                        End If
                    End If
                Next i
                If intBukkenFlg = 0 Then
                    intShitei_Chk = 1
                End If
                If intShitei_Chk = 1 Then
                    Exit For
                End If
            Next

            ' The user is only informed and cannot cancel. All legend labels (ZumenType 1 or 2,
            ' GroopNo 1 to 399) are deleted, and the function still returns True.
            If intShitei_Chk = 1 Then
                strDimmy_P = ""
                strDimmy_P = "機器の情報が変更されています。" & vbCrLf & "　（品番の追加、変更、削除 または 風量設定の変更あり）" & vbCrLf & vbCrLf & "申請用/客先用プラン図の凡例ラベルを削除します。"
                MsgBox(strDimmy_P, MsgBoxStyle.Information, "凡例ラベル削除の確認")

                gcmd.CommandText = "DELETE * from tblZukei WHERE (ZumenType=1 OR ZumenType=2) AND (GroopNo>0 and GroopNo<400)"
                gcmd.ExecuteNonQuery()
                MsgBox("凡例ラベルが削除されました。" & vbCrLf & "申請用/客先用プラン図画面で 凡例ラベルを作成してください。", MsgBoxStyle.Information, "凡例ラベル削除の確認")
            End If

        End If

        'ここまでこれれば、終了
        Return True

    End Function

End Class
