' Assigns part numbers automatically to rows of frmMain's select and other grids, following rule
' records read from tblHinAuto. For each area, the rules for the current plan group and button are
' reloaded into flexAuto. Each rule whose column 6 is 0 then scans that area's flexSelect rows and
' passes each accepted row to SenHinbanAutoNew. After the area loop, rules whose column 6 is 1 are
' applied once to the flexOther rows in the same way. Each rule's outcome goes into flexAuto
' column 18, which lets one rule mark later rules as skipped (-1) or make a rule depend on an
' earlier one. setNowBaseFlg is set to 0 before select scans and to 1 before other scans, and it
' is set back to gintHinbanSw at the end if it differs.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars

Partial Module basReadRoomDataSen
    ''' <summary>
    ''' Outcomes written to flexAuto column 18 are -1 (skipped), 1 (scanned, nothing assigned), 2
    ''' (assigned) and 3 (assigned, then a temperature or capacity limit was hit). flexSelect column
    ''' 48 and flexOther column 29 are row-taken marks: a row with a value above 0 is rejected by
    ''' every scan.
    ''' </summary>
    Public Sub AutoHinbanNew()

        Dim AreaCapacity As Double
        Dim AreaTotal As Double
        Dim WArea As Double
        Dim Wk_Capacity As Double
        Dim Wk_NeedQ As Double
        Dim Wk_EffectQ As Double
        Dim Hinban() As Short = New Short(10) {}
        Dim Hinban2() As Short = New Short(10) {}
        Dim intAreaCounter As Short
        Dim Wk_AreaNo As Short
        Dim Wk_HCAB As Short
        Dim Wk_PriorityRank As Short
        Dim Wk_Count As Short
        Dim Wk_DataNo As Short
        Dim Wk_PlanFlg As Short
        Dim Wk_ClassFlg As Short
        ' Holds the flexOther row found for a system-6 part assignment. 0 means none was found,
        ' because both searches start at row 1 or below.
        Dim Wk_FlgDirect As Short
        Dim Wk_FlgSub As Short
        Dim Wk_QPS As Short
        Dim Wk_HumSensor As Short
        Dim Wk_Setyou As Short
        Dim Wk_AirTypeSensor As Short
        Dim Wk_Rec As Short
        Dim Wk_CheckFlg As Short
        Dim Wk_QStr As String
        Dim Wk_MadoBase As Short
        Dim Wk_VrfnameStrSen As String
        Dim Wk_PartNumStr As String
        Dim iRow As DataGridViewRow
        Dim SensorTemp As Single
        Dim RoomTemp As Single
        Dim Wk_RoomID As Short
        Dim Wk_RoomIDSub As Short
        Dim Wk_RR As Short
        Dim Wk_row As Short
        Dim Wk_row2 As Short
        Dim Wk_row3 As Short
        Dim row3 As Short
        Dim row4 As Short

        '回帰処理
        Wk_VrfnameStrSen = ""
        Wk_PriorityRank = 0
        Wk_MadoBase = 0
        intAreaCounter = 0

        ' Areas are numbered from 1 and Area_Data is indexed from 0, so area n reads Area_Data(n -
        ' 1).
        For intAreaCounter = 1 To gintMaxAreaNo
            With frmMain
                AreaCapacity = 0 : AreaTotal = 0 : WArea = 0 : Wk_Capacity = 0 : Wk_NeedQ = 0 : Wk_EffectQ = 0
                ' From here to the end of the procedure, a statement that raises an error is
                ' skipped and execution continues with the next one. An error inside an If
                ' condition therefore carries on into that If block, and a failed conversion
                ' leaves the variable with its previous value.
                On Error Resume Next
                AreaCapacity = CDbl(.flexAreaCalc.Item(8, 10))
                AreaTotal = CDbl(.flexAreaCalc.Item(10, 10))

                '品番読み込み
                If L_W.PlanGroupNo = 1 Then
                    gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
                Else
                    gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
                End If
                gcmdMstHinAuto.CommandText = _
                    "select * from tblHinAuto WHERE GroupNo=" & L_W.PlanGroupNo & " AND ButtonNo=" & L_W.PlanNo & " ORDER BY RecNo"
                gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader

                ' flexAuto is rebuilt from scratch for every area, so outcomes and -1 marks from
                ' the previous area are discarded and each area starts with empty outcome cells.
                If gdbRDMstHinAuto.HasRows = False Then
                    .flexAuto.ColumnCount = 0
                    .flexAuto.Rows.Clear()

                Else
                    .flexAuto.ColumnCount = 0
                    .flexAuto.Rows.Clear()

                    '列生成
                    For Wk_Count = 0 To gdbRDMstHinAuto.FieldCount - 1
                        ' One column is created per reader field, with the field name as its
                        ' header. The fixed indexes used below (2 and 5 to 18) therefore follow
                        ' tblHinAuto's column order.
                        .flexAuto.Columns.Add("Column" & Wk_Count + 1, gdbRDMstHinAuto.GetName(Wk_Count))
                    Next Wk_Count

                    '行生成&データ展開
                    iRow = .flexAuto.Rows.Item(0)

                    row3 = 1
                    row4 = 0

                    ' Each record becomes one grid row with every value stored as a string; row4
                    ' counts the rows written, so record k lands in grid row k - 1.
                    Do While gdbRDMstHinAuto.Read
                        .flexAuto.Rows.Add()
                        row3 = 0
                        For Wk_Count = 0 To gdbRDMstHinAuto.FieldCount - 1
                            .flexAuto.Item(Wk_Count, row4).Value = gdbRDMstHinAuto.Item(Wk_Count).ToString
                        Next Wk_Count
                        row4 = row4 + 1
                    Loop

                End If
                ' The reader is closed before the next area runs the query again on the same
                ' command object.
                Call gdbRDMstHinAuto.Close()

                ' The "chk" column is appended after the table's fields and starts empty.
                .flexAuto.Columns.Add("Column" & Wk_Count + 1, "chk")

                ' Working values are cleared once per area, not per rule, so a conversion skipped
                ' by the error handler keeps the value left by the previous rule.
                AreaCapacity = 0 : AreaTotal = 0 : WArea = 0 : Wk_Capacity = 0 : Wk_NeedQ = 0 : Wk_EffectQ = 0
                Wk_DataNo = 0
                Wk_AreaNo = 0
                Wk_PlanFlg = 0
                Wk_ClassFlg = 0
                Wk_HCAB = 0
                Wk_AirTypeSensor = 0
                Wk_Setyou = 0
                Wk_FlgSub = 0
                Wk_HumSensor = 0
                Wk_QPS = 0
                Wk_QStr = ""
                Wk_RR = 0
                Wk_Rec = 0
                Wk_row3 = 0
                RoomTemp = 0
                SensorTemp = 0
                Wk_PartNumStr = ""
                Wk_RoomID = 0
                Wk_RoomIDSub = 0
                Wk_FlgDirect = 0
                Wk_VrfnameStrSen = ""
                Wk_PriorityRank = 0

                ' AreaTotal, taken from the area's NeedQ, is the target that the capacity cutoff
                ' below compares the area's EffectQ against.
                AreaCapacity = Area_Data(intAreaCounter - 1).Capacity
                AreaTotal = Area_Data(intAreaCounter - 1).NeedQ

                ' The loop stops one short of the row count, so the grid's last row is never read
                ' as a rule.
                For Wk_row = 0 To .flexAuto.Rows.Count - 2

                    With .flexAuto.Item(6, Wk_row)
                        Wk_PlanFlg = CIntSafty(.Value)
                    End With

                    ' Only flag-0 rules take part in the per-area select pass; flag-1 rules wait
                    ' for the second pass after the area loop.
                    If Wk_PlanFlg = 0 Then
                        ' A -1 here was written earlier in this area by a preceding rule's
                        ' chaining step, so this rule is skipped without scanning and keeps its
                        ' -1.
                        If .flexAuto.Item(18, Wk_row).Value = -1 Then
                            GoTo NEXTRow
                        Else

                            With .flexAuto.Item(2, Wk_row)
                                Wk_DataNo = CIntSafty(.Value)
                            End With '室ナンバー取得

                            With .flexAuto.Item(5, Wk_row)
                                Wk_AreaNo = CIntSafty(.Value)
                            End With '系統
                            With .flexAuto.Item(6, Wk_row)
                                Wk_PlanFlg = CIntSafty(.Value)
                            End With '計算対象
                            With .flexAuto.Item(7, Wk_row)
                                Wk_ClassFlg = CIntSafty(.Value)
                            End With '分類
                            With .flexAuto.Item(8, Wk_row)
                                Wk_HCAB = CIntSafty(.Value)
                            End With '集約
                            With .flexAuto.Item(9, Wk_row)
                                Wk_AirTypeSensor = CIntSafty(.Value)
                            End With
                            With .flexAuto.Item(10, Wk_row)
                                Wk_Setyou = CIntSafty(.Value)
                            End With '設置条件
                            With .flexAuto.Item(11, Wk_row)
                                Wk_FlgSub = CIntSafty(.Value)
                            End With '分系
                            With .flexAuto.Item(12, Wk_row)
                                Wk_HumSensor = CIntSafty(.Value)
                            End With '湿度
                            With .flexAuto.Item(13, Wk_row)
                                Wk_QPS = CIntSafty(.Value)
                            End With 'QPs
                            Wk_QStr = Trim(frmMain.flexAuto.Item(14, Wk_row).Value)
                                Wk_PartNumStr = Trim(frmMain.flexAuto.Item(16, Wk_row).Value)
                            Wk_VrfnameStrSen = Trim(frmMain.flexAuto.Item(15, Wk_row).Value)
                            With .flexAuto.Item(17, Wk_row)
                                Wk_PriorityRank = CIntSafty(.Value)
                            End With

                            ' The QPs value becomes the judge flag; the temperature check and the
                            ' capacity cutoff below run only when it is 1.
                            mintJudge_flg = Wk_QPS

                            ' Base flag 0 is set before any flexSelect row is passed to
                            ' SenHinbanAutoNew; the second pass sets 1 for flexOther rows.
                            Wk_MadoBase = 0
                            setNowBaseFlg(Wk_MadoBase)

                            'select設定、ソート
                            Wk_row2 = 2
                            ' The counter is raised before each test, so scanning starts at
                            ' flexSelect row 3 and rows 0 to 2 are never examined. A Do loop is
                            ' used so the capacity cutoff can end it by moving the counter to the
                            ' last row.
                            Do
                                Wk_row2 = Wk_row2 + 1
                                If Wk_row2 > .flexSelect.Rows.Count - 1 Then Exit Do
                                Wk_Rec = 0
                                ' A row belongs to the current area when its area column equals
                                ' the area number; rows with area 0 are claimed only by area 1.
                                ' Example: with three areas, a row whose area is 0 is scanned only
                                ' while intAreaCounter is 1.
                                If (intAreaCounter = CIntSafty(.flexSelect.Item(Wk_row2, SelectTextMatrixIndex.gcintSelectIdx_AreaNo)) = True) Or
                                    (intAreaCounter = 1 And CIntSafty(.flexSelect.Item(Wk_row2, SelectTextMatrixIndex.gcintSelectIdx_AreaNo)) = 0) Then
                                    ' The row's column 45 must equal the rule's system number
                                    ' taken from flexAuto column 5.
                                    If Wk_AreaNo = .flexSelect.Item(Wk_row2, 45) Then
                                        ' Debug output only; no decision depends on it.
                                        If .flexSelect.Item(Wk_row2, 10) >= 164 And .flexSelect.Item(Wk_row2, 10) <= 170 Then
                                            Debug.Print(.flexSelect.Item(Wk_row2, 47))
                                        End If
                                        ' A humidity value of 0 in the rule matches every row; any
                                        ' other value must equal the row's column 47.
                                        If Wk_HumSensor = 0 Or _
                                            Wk_HumSensor = .flexSelect.Item(Wk_row2, 47) Then

                                            ' A class 1 rule accepts only rows whose column 46 is
                                            ' 2. Other classes accept column 46 values of 50 or
                                            ' more, may then let the air-type match override that
                                            ' result, and finally reject any row whose column 46
                                            ' is 2.
                                            Select Case Wk_ClassFlg
                                                Case 1
                                                    If .flexSelect.Item(Wk_row2, 46) = 2 Then
                                                        Wk_Rec = 1
                                                    End If
                                                Case Else
                                                    If .flexSelect.Item(Wk_row2, 10) >= 164 Then
                                                        Debug.Print(.flexSelect.Item(Wk_row2, 10))
                                                    End If
                                                    If .flexSelect.Item(Wk_row2, 46) >= 50 Then
                                                        Wk_Rec = 1
                                                    End If
                                                    ' With air type 1 to 3, an AirInType of 0, 1 or 2
                                                    ' replaces the column 46 result with whether it
                                                    ' pairs with the air type (0 with 1, 1 with 2, 2
                                                    ' with 3). Any other AirInType leaves that result
                                                    ' unchanged. Example: air type 2 with AirInType 1
                                                    ' accepts a row whose column 46 is 10.
                                                    If Wk_AirTypeSensor >= 1 And Wk_AirTypeSensor <= 3 Then
                                                        Select Case mTarKikiBaseFlg.AirInType
                                                            Case 0
                                                                If Wk_AirTypeSensor = 1 Then
                                                                    Wk_Rec = 1
                                                                Else
                                                                    Wk_Rec = 0
                                                                End If
                                                            Case 1
                                                                If Wk_AirTypeSensor = 2 Then
                                                                    Wk_Rec = 1
                                                                Else
                                                                    Wk_Rec = 0
                                                                End If
                                                            Case 2
                                                                If Wk_AirTypeSensor = 3 Then
                                                                    Wk_Rec = 1
                                                                Else
                                                                    Wk_Rec = 0
                                                                End If
                                                        End Select
                                                    End If
                                                    If .flexSelect.Item(Wk_row2, 46) = 2 Then
                                                        Wk_Rec = 0
                                                    End If
                                            End Select

                                            ' A rule with an install condition above 0 and
                                            ' sub-system flag 1 depends on an earlier rule:
                                            ' Wk_Setyou is a 1-based flexAuto row number, so 3
                                            ' looks at grid row 2. If that rule reached outcome 2
                                            ' or 3, every row is rejected and this rule is marked
                                            ' -1. Because the test repeats for every row, the rule
                                            ' stays -1.
                                            If Wk_Setyou > 0 And Wk_FlgSub = 1 Then
                                                If frmMain.flexAuto.Item(18, Wk_Setyou - 1).Value >= 2 Then
                                                    Wk_Rec = 0
                                                    frmMain.flexAuto.Item(18, Wk_row).Value = -1
                                                End If
                                            End If

                                            ' Column 48 above 0 means the row is already taken. At
                                            ' the end of each area, every area row still at 0 here
                                            ' is set to 1.
                                            If .flexSelect.Item(Wk_row2, 48) > 0 Then
                                                Wk_Rec = 0
                                            End If

                                            ' Air type 99 sends the fixed "Q-hi" string instead of
                                            ' the rule's Q string. Select-grid calls pass -1 as
                                            ' the fourth argument, while other-grid calls pass 1.
                                            If Wk_Rec = 1 Then
                                                ''select品名文字列取得
                                                '品番取得
                                                If Wk_AirTypeSensor = 99 Then 'その他の時
                                                    SenHinbanAutoNew(frmMain.flexSelect, frmMain.flexHinban, Wk_row2, -1, "Q-hi", Wk_VrfnameStrSen, Wk_PriorityRank)
                                                Else
                                                    SenHinbanAutoNew(frmMain.flexSelect, frmMain.flexHinban, Wk_row2, -1, Wk_QStr, Wk_VrfnameStrSen, Wk_PriorityRank)
                                                End If

                                                ' A non-empty column 23 after the call counts as an
                                                ' assignment and gives the rule outcome 2; the
                                                ' checks below can raise it to 3.
                                                If .flexSelect.Item(Wk_row2, 23) <> "" Then

                                                    .flexAuto.Item(18, Wk_row).Value = 2 'line error check

                                                    If mintJudge_flg = 1 Then
                                                        If Wk_ClassFlg = 1 Then
                                                            RoomTemp = .flexSelect.Item(Wk_row2, 17)
                                                            SensorTemp = .flexSelect.Item(Wk_row2, 14)

                                                            ' For a class 1 rule with judge flag 1, column 14 is
                                                            ' compared with column 17. Example: 22.0 against
                                                            ' 24.0 is not above, so the outcome becomes 3. Every
                                                            ' later rule with the same aggregate number (column
                                                            ' 8), flag 0 and class 0 is then marked -1 and
                                                            ' skipped when its turn comes.
                                                            If SensorTemp <= RoomTemp Then
                                                                '中間湿度エラー
                                                                .flexAuto.Item(18, Wk_row).Value = 3
                                                                '連記処理
                                                                For Wk_row3 = Wk_row + 1 To .flexAuto.Rows.Count - 2
                                                                    ' Only rules after the current one are marked; rules
                                                                    ' already processed keep their outcomes.
                                                                    If Wk_HCAB = CIntSafty(.flexAuto.Item(8, Wk_row3).Value) _
                                                                    AndAlso CIntSafty(.flexAuto.Item(6, Wk_row3).Value) = 0 _
                                                                    AndAlso CIntSafty(.flexAuto.Item(7, Wk_row3).Value) = 0 Then
                                                                        .flexAuto.Item(18, Wk_row3).Value = -1
                                                                    End If
                                                                Next
                                                            End If
                                                        End If

                                                        If Wk_ClassFlg = 0 Then
                                                            '名称決定
                                                            '分系１かどうかみる
                                                            If Wk_AreaNo = 6 Then
                                                                If Wk_PartNumStr <> "" Then
                                                                    '分配する室ナンバーを求める
                                                                    Wk_RoomID = CIntSafty(.flexSelect.Item(Wk_row2, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                                                                    Wk_RoomIDSub = CIntSafty(.flexSelect.Item(Wk_row2, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))

                                                                    Wk_FlgDirect = 0

                                                                    For Wk_row3 = 1 To frmMain.flexOther.Rows.Count - 1
                                                                        If CIntSafty(frmMain.flexOther.Item(Wk_row3, OtherTextMatrixIndex.gcintOtherIdx_RoomID)) = Wk_RoomID Then
                                                                            If CIntSafty(frmMain.flexOther.Item(Wk_row3, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)) = Wk_RoomIDSub Then
                                                                                Wk_FlgDirect = Wk_row3
                                                                                Exit For
                                                                            End If
                                                                        End If
                                                                    Next

                                                                    If Wk_FlgDirect > 0 Then
                                                                        SenHinbanAutoNew(frmMain.flexOther, frmMain.flexHinban, Wk_FlgDirect, 1, Wk_PartNumStr, Wk_VrfnameStrSen, Wk_PriorityRank)
                                                                    End If
                                                                End If
                                                            End If

                                                            '面積で仮データ枚数を超えていないかどうか確認
                                                            CalcEffect()
                                                            ' EffectQ is read right after CalcEffect and
                                                            ' compared with NeedQ. Example: with NeedQ 12.0, an
                                                            ' EffectQ of 12.4 gives outcome 3 and stops this
                                                            ' rule's scan, while 11.9 lets it continue to the
                                                            ' next row.
                                                            RoomTemp = Area_Data(intAreaCounter - 1).EffectQ

                                                            If RoomTemp >= AreaTotal Then
                                                                '計算対象外
                                                                .flexAuto.Item(18, Wk_row).Value = 3
                                                                '連記処理
                                                                For Wk_row3 = Wk_row + 1 To .flexAuto.Rows.Count - 2
                                                                    ' Once the area is full, every later rule whose
                                                                    ' columns 6 to 9 are all 0 is marked -1.
                                                                    If CIntSafty(.flexAuto.Item(8, Wk_row3).Value) = 0 _
                                                                        AndAlso CIntSafty(.flexAuto.Item(9, Wk_row3).Value) = 0 _
                                                                        AndAlso CIntSafty(.flexAuto.Item(7, Wk_row3).Value) = 0 _
                                                                        AndAlso CIntSafty(.flexAuto.Item(6, Wk_row3).Value) = 0 Then
                                                                        .flexAuto.Item(18, Wk_row3).Value = -1
                                                                    End If
                                                                Next

                                                                ' Moving the counter to the last row makes the next
                                                                ' increment pass the row count, so the Do loop exits
                                                                ' and this rule takes no further rows.
                                                                Wk_row2 = .flexSelect.Rows.Count - 1
                                                            End If

                                                        End If

                                                    End If

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Loop

                            With .flexAuto.Item(18, Wk_row)
                                ' A rule still at 0 after its scan assigned nothing and gets
                                ' outcome 1; -1, 2 and 3 are left as they are.
                                Wk_CheckFlg = CIntSafty(.Value)
                            End With
                            If Wk_CheckFlg = 0 Then .flexAuto.Item(18, Wk_row).Value = 1

                        End If
                    End If
NEXTRow:
                Next Wk_row
                'その他

                For Wk_row2 = 3 To .flexSelect.Rows.Count - 1
                    '面積のみ
                    If (intAreaCounter = CIntSafty(.flexSelect.Item(Wk_row2, SelectTextMatrixIndex.gcintSelectIdx_AreaNo)) = True) Or
                        (intAreaCounter = 1 And CIntSafty(.flexSelect.Item(Wk_row2, SelectTextMatrixIndex.gcintSelectIdx_AreaNo)) = 0) Then
                        ' After every rule of the area has run, any area row still at 0 in column
                        ' 48 is set to 1, which makes the column 48 test reject it in any later
                        ' scan.
                        If .flexSelect.Item(Wk_row2, 48) = 0 Then
                            .flexSelect.Item(Wk_row2, 48) = 1
                        End If
                    End If
                Next Wk_row2

                'ｾﾚｸﾄデータチェック後にリセット
                CalcEffect()
                ' CalcEffect runs again after the column 48 updates. The selection is then reset
                ' to row 3 across every column, the first row the scan considers.
                .flexSelect.Row = 3 : .flexSelect.RowSel = 3
                .flexSelect.Col = 0 : .flexSelect.ColSel = .flexSelect.Cols.Count - 1

            End With
        Next intAreaCounter

        'その他ポッブ
        With frmMain
            ' This pass runs once after the area loop, over the flexAuto contents and outcomes
            ' left by the last area's rebuild. Only flag-1 rules are used.
            For Wk_row = 0 To .flexAuto.Rows.Count - 2
                With .flexAuto.Item(6, Wk_row)
                    Wk_PlanFlg = CIntSafty(.Value)
                End With
                If Wk_PlanFlg <> 1 Then GoTo NEXT_Wk_row

                If .flexAuto.Item(18, Wk_row).Value = -1 Then
                    GoTo NEXT_Wk_row
                Else

                    With .flexAuto.Item(2, Wk_row)
                        Wk_DataNo = CIntSafty(.Value)
                    End With '室ナンバー取得
                    With .flexAuto.Item(5, Wk_row)
                        Wk_AreaNo = CIntSafty(.Value)
                    End With '系統
                    With .flexAuto.Item(6, Wk_row)
                        Wk_PlanFlg = CIntSafty(.Value)
                    End With '計算対象
                    With .flexAuto.Item(7, Wk_row)
                        Wk_ClassFlg = CIntSafty(.Value)
                    End With '分類
                    With .flexAuto.Item(8, Wk_row)
                        Wk_HCAB = CIntSafty(.Value)
                    End With '集約
                    With .flexAuto.Item(9, Wk_row)
                        Wk_AirTypeSensor = CIntSafty(.Value)
                    End With
                    With .flexAuto.Item(10, Wk_row)
                        Wk_Setyou = CIntSafty(.Value)
                    End With '設置条件
                    With .flexAuto.Item(11, Wk_row)
                        Wk_FlgSub = CIntSafty(.Value)
                    End With '分系
                    With .flexAuto.Item(12, Wk_row)
                        Wk_HumSensor = CIntSafty(.Value)
                    End With '湿度
                    With .flexAuto.Item(13, Wk_row)
                        Wk_QPS = CIntSafty(.Value)
                    End With 'QPs
                    Wk_QStr = Trim(.flexAuto.Item(14, Wk_row).Value)
                        Wk_PartNumStr = Trim(.flexAuto.Item(16, Wk_row).Value)
                    Wk_VrfnameStrSen = Trim(.flexAuto.Item(15, Wk_row).Value)
                    With .flexAuto.Item(17, Wk_row)
                        Wk_PriorityRank = CIntSafty(.Value)
                    End With

                    mintJudge_flg = Wk_QPS

                    ' Base flag 1 is set before any flexOther row is passed to SenHinbanAutoNew.
                    Wk_MadoBase = 1
                    setNowBaseFlg(Wk_MadoBase)

                    'select設定、ソート
                    For Wk_row2 = 1 To .flexOther.Rows.Count - 1
                        ' flexOther rows are scanned from row 1 with no area filter; only the
                        ' system number in column 25 and the humidity value in column 27 select
                        ' rows.
                        Wk_Rec = 0
                        '面積のみ
                        Debug.Print(CStr(Wk_row2) & "  " & .flexOther.Item(Wk_row2, 29))

                        If Wk_AreaNo = .flexOther.Item(Wk_row2, 25) Then
                            If Wk_HumSensor = 0 Or _
                                Wk_HumSensor = .flexOther.Item(Wk_row2, 27) Then

                                Select Case Wk_ClassFlg
                                    Case 1
                                        If .flexOther.Item(Wk_row2, 26) = 2 Then Wk_Rec = 1
                                    Case Else
                                        If .flexOther.Item(Wk_row2, 26) >= 50 Then Wk_Rec = 1
                                End Select

                                ' Whatever the class test above produced, the row is accepted at
                                ' this point; only column 29 can still reject it.
                                Wk_Rec = 1

                                ' Column 29 above 0 marks a flexOther row as taken; rows still at
                                ' 0 are set to 1 after this pass.
                                If .flexOther.Item(Wk_row2, 29) > 0 Then Wk_Rec = 0

                                If Wk_Rec = 1 Then
                                    ''select品名文字列取得
                                    '品番取得
                                    If Wk_AirTypeSensor = 99 Then 'その他の時
                                        SenHinbanAutoNew(frmMain.flexOther, frmMain.flexHinban, Wk_row2, 1, "Q-hi", Wk_VrfnameStrSen, Wk_PriorityRank)
                                    Else
                                        SenHinbanAutoNew(frmMain.flexOther, frmMain.flexHinban, Wk_row2, 1, Wk_QStr, Wk_VrfnameStrSen, Wk_PriorityRank)
                                    End If

                                    ' A non-empty column 6 after the call counts as an assignment.
                                    If frmMain.flexOther.Item(Wk_row2, 6) <> "" Then
                                        '名称決定
                                        '分系１かどうかみる
                                        If Wk_AreaNo = 6 Then
                                            If Wk_PartNumStr <> "" Then
                                                '分配する室ナンバーを求める
                                                Wk_RoomID = CIntSafty(.flexOther.Item(Wk_row2, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                                                ' Here the sub ID is raised by one and only rows
                                                ' below the current one are searched. Example: room
                                                ' 4, sub 0 looks further down for room 4, sub 1, and
                                                ' if none exists nothing extra is assigned.
                                                Wk_RoomIDSub = CIntSafty(.flexOther.Item(Wk_row2, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)) : Wk_RoomIDSub = Wk_RoomIDSub + 1
                                                Wk_FlgDirect = 0

                                                For Wk_row3 = Wk_row2 + 1 To .flexOther.Rows.Count - 1
                                                    If CIntSafty(.flexOther.Item(Wk_row3, OtherTextMatrixIndex.gcintOtherIdx_RoomID)) = Wk_RoomID Then
                                                        If CIntSafty(.flexOther.Item(Wk_row3, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)) = Wk_RoomIDSub Then
                                                            Wk_FlgDirect = Wk_row3
                                                            Exit For
                                                        End If
                                                    End If
                                                Next

                                                If Wk_FlgDirect > 0 Then
                                                    SenHinbanAutoNew(frmMain.flexOther, frmMain.flexHinban, Wk_FlgDirect, 1, Wk_PartNumStr, Wk_VrfnameStrSen, Wk_PriorityRank)
                                                End If
                                            End If
                                        End If

                                        .flexAuto.Item(18, Wk_row).Value = 2

                                        ' For a class 1 rule with judge flag 1, column 28 is
                                        ' compared with column 21. When it is not above, the
                                        ' outcome becomes 3 and later rules with the same
                                        ' aggregate number, class 1 and flag 1 are marked -1. This
                                        ' pass has no capacity cutoff, so the scan continues over
                                        ' all flexOther rows.
                                        If mintJudge_flg = 1 Then
                                            If Wk_ClassFlg = 1 Then
                                                RoomTemp = .flexOther.Item(Wk_row2, 21)
                                                SensorTemp = .flexOther.Item(Wk_row2, 28)

                                                If SensorTemp <= RoomTemp Then
                                                    .flexAuto.Item(18, Wk_row).Value = 3
                                                    '連記処理
                                                    For Wk_row3 = Wk_row + 1 To .flexAuto.Rows.Count - 2
                                                        If Wk_HCAB = CIntSafty(.flexAuto.Item(8, Wk_row3).Value) Then
                                                            If CIntSafty(.flexAuto.Item(7, Wk_row3).Value) = 1 Then
                                                                If CIntSafty(.flexAuto.Item(6, Wk_row3).Value) = 1 Then
                                                                    '計算対象外
                                                                    .flexAuto.Item(18, Wk_row3).Value = -1
                                                                End If
                                                            End If
                                                        End If
                                                    Next
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next

                    With .flexAuto.Item(18, Wk_row)
                        Wk_CheckFlg = CIntSafty(.Value)
                    End With
                    ' As in the select pass, a rule left at 0 ended with no assignment and gets
                    ' outcome 1.
                    If Wk_CheckFlg = 0 Then
                        .flexAuto.Item(18, Wk_row).Value = 1
                    End If

                End If

NEXT_Wk_row:
            Next Wk_row

            ' Every flexOther row from row 1 still at 0 in column 29 is set to 1 once all flag-1
            ' rules have run.
            For Wk_row2 = 1 To .flexOther.Rows.Count - 1
                If .flexOther.Item(Wk_row2, 29) = 0 Then
                    .flexOther.Item(Wk_row2, 29) = 1
                End If
            Next Wk_row2

            ' With only row 0 present there is nothing to select; otherwise row 1 is selected
            ' across every column.
            If .flexOther.Rows.Count = 1 Then
            Else
                .flexOther.Row = 1 : .flexOther.RowSel = 1
                .flexOther.Col = 0 : .flexOther.ColSel = .flexOther.Cols.Count - 1
            End If

        End With

        ' The base flag, switched to 0 or 1 during the passes, is returned to gintHinbanSw only
        ' when the current value differs.
        If mintNowBase_HinbanSw <> gintHinbanSw Then setNowBaseFlg(gintHinbanSw)

    End Sub

End Module
