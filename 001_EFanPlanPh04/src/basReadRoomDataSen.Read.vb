' Fills the main form's selection grid and "other" grid from the room, equipment (tblHinban), duct
' part (tblBuzai) and duct pipe tables. Each grid is first reset to its header rows plus one blank
' row, and room rows are added in front of that blank row. Each room row is then expanded into one
' row per equipment record by inserting rows under it, and part, pipe and unit price columns are
' filled per row. All main queries share the global command gcmd and reader gdbRD, so each reader
' is closed before the next query runs. CalcEffect runs after every grid row is filled and prices
' are refreshed; the trailing blank rows are removed and the first data row is selected only after
' that.
Option Strict Off
Option Explicit On
Partial Module basReadRoomDataSen
    '　部屋データから要素表の各項目をセットする


    '--------------------------------------------------------------------------------
    '   機能：選択表に風量計算表のデータを表示する
    '   返績：
    '   備考：
    '--------------------------------------------------------------------------------
    Public Sub ReadRoomDataSen(ByRef flexSelect As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim wEffectQ0, newKikiQ, newKEISU As Decimal
        ' c1 is the real grid row being written, and it moves past any inserted equipment rows. c2
        ' only limits how many times the expansion loops run.
        Dim c1, c2, hinCnt, i As Short
        Dim otherCnt As Short
        Dim syutu, wFloorType As Short
        ' This is taken before any equipment rows are inserted, so it counts the original room
        ' rows plus the header and the trailing blank row.
        Dim intLast As Short                    '部屋データの行数
        Dim refTypeNumber As Short
        Dim hCol As Integer
        Dim sTmp As String
        Dim strApply As String = ""
        ' Holds the equipment record's EffectQ value, shown in column 17.
        Dim Kikai_SuuryoSen As Decimal
        Dim sSelHined As String
        Dim cmdDevice As System.Data.OleDb.OleDbCommand
        Dim rdDevice As System.Data.OleDb.OleDbDataReader


        '***** 選択表 *****
        frmMain.flexSelect.Rows.Count = 3 + 1
        ' After Rows.Count = 4, this inserts a blank row at 3 and the next line removes the old
        ' row 4. That leaves header rows 0-2 and one empty row 3, which later AddItem calls keep
        ' pushing to the end.
        frmMain.flexSelect.AddItem("", 3)
        frmMain.flexSelect.RemoveItem(3 + 1)

        '***** その他表の作成 *****
        frmMain.flexOther.Rows.Count = 2
        ' Same reset for the other grid: header row 0 plus one blank row 1, which later room rows
        ' are added in front of.
        frmMain.flexOther.AddItem("", 1)
        frmMain.flexOther.RemoveItem(1 + 1)

        '部屋データX表のデータを要素表へ投入
        gcmd.CommandText = "select * from tblRoom " & " WHERE KikiType_0=1 order by SeqNumber"

        ' Only rooms with KikiType_0 = 1 are read, in SeqNumber order, and each becomes one
        ' selection row.
        gdbRD = gcmd.ExecuteReader()
        ' AddItem below inserts at Rows.Count - 1, in front of the trailing blank row, so the new
        ' row ends up at Rows.Count - 2. Every later write in this loop uses that index.
        Do While gdbRD.Read()
            '***** フロアデータ取得 *****
            '新フロアNo追加(2013/02/07)
            frmMain.flexSelect.AddItem(vbTab & gdbRD("FloorNew").ToString & _
                                        vbTab & gdbRD("RoomName").ToString & _
                                        vbTab & gdbRD("RoomType").ToString & _
                                        vbTab & gdbRD("CalcType").ToString & _
                                        vbTab & gdbRD("RoomAreaInputM2").ToString & _
                                        vbTab & gdbRD("RoomAreaInputJou").ToString & _
                                        vbTab & gdbRD("RoomArea").ToString & _
                                        vbTab & gdbRD("RoomHeight").ToString & _
                                        vbTab & Format(gdbRD("RoomCapacity"), "0.00") & _
                                        vbTab & gdbRD("RoomID").ToString & _
                                        vbTab & gdbRD("Ventilation").ToString & _
                                        vbTab & gdbRD("ColorCode").ToString & _
                                        vbTab & gdbRD("MatArea").ToString, _
                                        frmMain.flexSelect.Rows.Count - 1)
            ' The leading vbTab leaves column 0 empty, so FloorNew lands in column 1, RoomName in
            ' 2, RoomID in 10, Ventilation in 11 and MatArea in 13. Column 36 is filled separately
            ' here.
            frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 36) = gdbRD("ZumenID").ToString

            '***** 適用区分の設定 *****
            strApply = ""
            ' With Option Strict Off, the reader's Object value is compared late-bound against
            ' each Case. An ApplyKbn not listed, such as 4, leaves the label empty.
            Select Case gdbRD("ApplyKbn")
                Case 0
                    strApply = ""
                    ' An ApplyKbn of 0 shows as blank unless the room type is "機器設定なし", which is
                    ' shown as out of scope instead.
                    If gdbRD("RoomType") = "機器設定なし" Then
                        strApply = "対象外"
                    End If
                Case 1
                    strApply = "対象外"
                Case 2
                    strApply = "個別"
                Case 3  '共用小計の時は”全体”としてみなす(2013/05/08)
                    strApply = "全体"
                Case 5, 51
                    strApply = "共用1"  '2014/02/04ADD
                Case 52
                    strApply = "共用2"  '2014/02/04ADD
                Case 53
                    strApply = "共用3"  '2014/02/04ADD
                Case 54
                    strApply = "共用4"  '2014/02/04ADD
                Case 55
                    strApply = "共用5"  '2014/02/04ADD
                Case 56
                    strApply = "共用6"  '2014/02/04ADD

            End Select

            frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 0) = strApply

            ' Column 45 keeps RoomTypeID. A type-6 room that also has KikiType_1 = 1 is stored as
            ' 1 instead.
            frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 45) = gdbRD("RoomTypeID")

            ' VB's And does not short-circuit, so KikiType_1 is read even when RoomTypeID is not
            ' 6.
            If gdbRD("RoomTypeID") = 6 And gdbRD("KikiType_1") = 1 Then
                frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 45) = 1
            End If

            ' Column 46 keeps the raw ApplyKbn, but 0 is stored as 51, the same group that the
            ' label maps to "共用1".
            frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 46) = gdbRD("ApplyKbn")
            If CIntSafty(gdbRD("ApplyKbn").ToString) = 0 Then
                frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 46) = 51
            End If
            frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 47) = gdbRD("FloorID")

            'フロアタイプ設定
            wFloorType = CIntSafty(gdbRD("AreaNo").ToString)

            ' Floor type comes from AreaNo. ApplyKbn 2 (individual) forces 0, and otherwise a 0
            ' becomes 1. For example, AreaNo 0 with ApplyKbn 5 gives 1, and AreaNo 3 with ApplyKbn
            ' 2 gives 0.
            If CIntSafty(gdbRD("ApplyKbn")) = 2 Then
                wFloorType = 0
            Else
                If wFloorType = 0 Then

                    wFloorType = 1
                End If
            End If

            frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 49) = wFloorType

            '2017/2/3 室名称入力対応 ------>>>>>>>>>>>>>>>>>>>>>>>>>>>
            sTmp = Trim(gdbRD("RoomName").ToString)
            ' CR and LF are stripped so a room name typed over several lines shows on one line.
            ' The result overwrites the name AddItem put in column 2.
            sTmp = sTmp.Replace(vbCr, "").Replace(vbLf, "")
            frmMain.flexSelect(frmMain.flexSelect.Rows.Count - 2, 2) = sTmp
            '2017/2/3 室名称入力対応 <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

        Loop

        gdbRD.Close()


        '***** 風量の未計算箇所をチェックする *****
        For c1 = 3 To frmMain.flexSelect.Rows.Count - 1
            ' Rows from 3 to the end are checked, including the trailing blank row. A zero
            ' ventilation count gets the default L_W.Vent in column 11.
            If CDecSafty(frmMain.flexSelect.Item(c1, SelectTextMatrixIndex.gcintSelectIdx_VentCnt)) = 0 Then
                frmMain.flexSelect.Item(c1, 11) = L_W.Vent
            End If
        Next

        '風量計算
        For c1 = 3 To frmMain.flexSelect.Rows.Count - 1
            ' Called once per row, after the ventilation defaults above are in place and before
            ' any equipment rows are inserted.
            CalcNeedQforflexSelect(c1)
        Next

        ' c1 restarts at the first data row. From here it advances by one per room with no
        ' equipment, or by the number of equipment records found.
        c1 = 3

        intLast = frmMain.flexSelect.Rows.Count - 1        '部屋データの行数
        ' Each c2 pass handles one original room. The loop ends early when row c2 has a blank
        ' column 1 or when the multiplication below raises an error.
        For c2 = 3 To intLast + 50
            If Trim(frmMain.flexSelect.Item(c2, 1)) = "" Then Exit For

            ' If reading capacity × column 44 fails, the loop stops and error handling is reset.
            ' When no error occurs, Resume Next stays in effect past this point.
            On Error Resume Next            '2013/12/05
            newKikiQ = CDecSafty(frmMain.flexSelect.Item(c1, SelectTextMatrixIndex.gcintSelectIdx_RoomCapacity)) * CDecSafty(flexSelect.GetData(c1, 44))
            If Err.Number <> 0 Then
                On Error GoTo 0
                Exit For
            End If

            '2017/3/1機器選定表増加による追加
            gcmd.CommandText = "select * from tblHinban " & _
                               " WHERE RoomID=" & CLngSafty(flexSelect.GetData(c1, 10)) & _
                               " AND KikiType=0 order by RoomID,RoomIDSub"
            ' hinCnt counts the equipment records already written for the current room. It decides
            ' whether the next record reuses row c1 or inserts a new row.
            hinCnt = 0
            gdbRD = gcmd.ExecuteReader
            ' A room with no KikiType 0 equipment keeps a single row. That row shows the airflow
            ' computed above in column 14, with every equipment column cleared or zeroed.
            If gdbRD.HasRows = False Then
                flexSelect.SetData(c1, 14, Format(newKikiQ, "0.00"))
                flexSelect.SetData(c1, 15, 0)
                flexSelect.SetData(c1, 16, 0)
                flexSelect.SetData(c1, 18, 0)

                flexSelect.SetData(c1, 23, "")
                flexSelect.SetData(c1, 22, "")
                flexSelect.SetData(c1, 24, 0)
                flexSelect.SetData(c1, 32, 0)

                flexSelect.SetData(c1, 33, 0)
                flexSelect.SetData(c1, 34, 0)
                flexSelect.SetData(c1, 35, 0)
                flexSelect.SetData(c1, 37, 0)
                flexSelect.SetData(c1, 40, 0)

                flexSelect.SetData(c1, 20, "") '使用区分取得
                flexSelect.SetData(c1, 41, 0)     'RoomIDSub取得
                flexSelect.SetData(c1, 42, 0)
                flexSelect.SetData(c1, 43, "")
                flexSelect.SetData(c1, 50, 0)
                flexSelect.SetData(c1, 51, "")
                c1 = c1 + 1
            Else
                ' Records come ordered by RoomIDSub. The first uses the room's own row, and each
                ' later one gets a new row inserted at c1, which pushes the following rooms down
                ' by one.
                Do While gdbRD.Read()
                    '複数行追加
                    If hinCnt > 0 Then
                        flexSelect.Rows.Insert(c1)  '要素表の複数行に追加する
                        ' The new row copies columns 0-15 from the row above, then the keys in 45,
                        ' 46, 47 and 49 that later steps and merging read.
                        For i = 0 To 15
                            flexSelect.SetData(c1, i, flexSelect.GetData(c1 - 1, i))
                        Next

                        flexSelect(c1, 0) = flexSelect(c1 - 1, 0)
                        flexSelect(c1, 45) = flexSelect(c1 - 1, 45)
                        flexSelect(c1, 46) = flexSelect(c1 - 1, 46)
                        flexSelect(c1, 47) = flexSelect(c1 - 1, 47)
                        flexSelect(c1, 49) = flexSelect(c1 - 1, 49)

                        flexSelect.SetData(c1, 41, hinCnt)
                        ' Area, capacity, ventilation and airflow columns are zeroed on inserted
                        ' rows, so only a room's first row carries them.
                        flexSelect.SetData(c1, 5, 0)
                        flexSelect.SetData(c1, 6, 0)
                        flexSelect.SetData(c1, 7, 0)
                        flexSelect.SetData(c1, 8, 0)
                        flexSelect.SetData(c1, 9, 0)
                        flexSelect.SetData(c1, 11, 0)
                        flexSelect.SetData(c1, 14, 0)

                        '追加行の文字色変更
                        Dim ClrStyle As C1.Win.C1FlexGrid.CellStyle
                        ' Inserted rows get cyan text in columns 4-15. When the second record
                        ' arrives (hinCnt = 1), the room's first row is turned blue, so
                        ' single-equipment rooms keep the default colour.
                        ClrStyle = flexSelect.Styles.Add("Cyan")
                        ClrStyle.ForeColor = Drawing.Color.Cyan
                        Dim rngStyle As C1.Win.C1FlexGrid.CellRange
                        rngStyle = flexSelect.GetCellRange(c1, 4, c1, 15)
                        rngStyle.Style = ClrStyle

                        '機器区分の色変更
                        If hinCnt = 1 Then
                            Dim ClrStyle2 As C1.Win.C1FlexGrid.CellStyle
                            ClrStyle2 = flexSelect.Styles.Add("Blue")
                            ClrStyle2.ForeColor = Drawing.Color.Blue
                            Dim rngStyle2 As C1.Win.C1FlexGrid.CellRange
                            rngStyle2 = flexSelect.GetCellRange(c1 - 1, 4, c1 - 1, 15)
                            rngStyle2.Style = ClrStyle2
                        End If

                    End If

                    '必要風量の表示
                    newKikiQ = CDecSafty(flexSelect.GetData(c1, 9)) * CDecSafty(flexSelect.GetData(c1, 44))
                    newKikiQ = fRound_Cap(1, newKikiQ)

                    If CIntSafty(flexSelect.GetData(c1, 41)) = 0 Then
                        If gdbRD("NeedQ") = 0 Then
                            flexSelect.SetData(c1, 14, Format(newKikiQ, "0.00"))
                        Else
                            flexSelect.SetData(c1, 14, Format(newKikiQ, "0.00"))
                        End If
                    End If

                    ' These three values are read as Decimal for the "0.00" output when KikiFlg
                    ' falls in the first Case, or when DuctSw2 is not 1.
                    wEffectQ0 = CDec(gdbRD("EffectQ0"))
                    Kikai_SuuryoSen = CDec(gdbRD("EffectQ"))
                    newKEISU = CDec(gdbRD("EffectQ1"))
                    On Error Resume Next

                    flexSelect.SetData(c1, 15, gdbRD("NeedP"))

                    Select Case gdbRD("KikiFlg")

                        ' For these KikiFlg values, columns 16, 17 and 18 simply show EffectQ0,
                        ' EffectQ and EffectQ1.
                        Case 1, 2, 21, 22, 23, 24, 25, 26, 12, 120
                            flexSelect.SetData(c1, 16, Format(wEffectQ0, "0.00"))
                            flexSelect.SetData(c1, 17, Format(Kikai_SuuryoSen, "0.00"))
                            flexSelect.SetData(c1, 18, Format(newKEISU, "0.00"))

                        Case Else
                            ' When DuctSw2 is 1, the raw reader values are formatted. With KikiFlg
                            ' 4, a gold background marks column 18 if EffectQ1 is nonzero, and
                            ' otherwise column 16.
                            If CLngSafty(CStr(gdbRD("DuctSw2"))) = 1 Then
                                If CIntSafty(gdbRD("KikiFlg").ToString) = 4 Then
                                    Dim GoldStyle As C1.Win.C1FlexGrid.CellStyle
                                    GoldStyle = flexSelect.Styles.Add("Gold")
                                    GoldStyle.BackColor = Drawing.Color.Gold
                                    Dim rCell As C1.Win.C1FlexGrid.CellRange
                                    ' The string-to-number comparisons rely on Option Strict Off
                                    ' converting the text. KikiFlg is already 4 here, so only the
                                    ' EffectQ1 test decides.
                                    If gdbRD("EffectQ1").ToString <> 0 And _
                                        gdbRD("KikiFlg").ToString <> 13 Then
                                        rCell = flexSelect.GetCellRange(c1, 18, c1, 18)
                                    Else
                                        rCell = flexSelect.GetCellRange(c1, 16, c1, 16)
                                    End If

                                    rCell.Style = GoldStyle
                                End If
                                flexSelect.SetData(c1, 16, Format(gdbRD("EffectQ0"), "0.00"))
                                ' A nonzero EffectQ1 shows column 17 as "0.00" unless KikiFlg is
                                ' 13. For example, EffectQ1 12.5 with KikiFlg 3 gives 0.00, while
                                ' EffectQ1 0 shows EffectQ.
                                If gdbRD("EffectQ1").ToString <> 0 And _
                                        gdbRD("KikiFlg").ToString <> 13 Then
                                    flexSelect.SetData(c1, 17, Format(0, "0.00"))
                                Else
                                    flexSelect.SetData(c1, 17, Format(gdbRD("EffectQ"), "0.00"))
                                End If

                                flexSelect.SetData(c1, 18, Format(gdbRD("EffectQ1"), "0.00"))
                            Else
                                flexSelect.SetData(c1, 16, Format(wEffectQ0, "0.00"))
                                ' Same rule for rows whose DuctSw2 is not 1, using the Decimal
                                ' copies read above.
                                If newKEISU <> 0 And _
                                    gdbRD("KikiFlg").ToString <> 13 Then
                                    flexSelect.SetData(c1, 17, Format(0, "0.00"))
                                Else
                                    flexSelect.SetData(c1, 17, Format(Kikai_SuuryoSen, "0.00"))
                                End If
                                flexSelect.SetData(c1, 18, Format(newKEISU, "0.00"))
                            End If
                    End Select

                    '機器品番
                    If (gdbRD("Hinban").ToString = "#") Then
                        ' A hinban of "#" is shown as no product: both the product number and the
                        ' name are left blank.
                        flexSelect.SetData(c1, 23, "")
                        flexSelect.SetData(c1, 22, "")
                    Else
                        flexSelect.SetData(c1, 23, gdbRD("Hinban").ToString)
                        flexSelect.SetData(c1, 22, gdbRD("HinName").ToString)
                    End If

                    flexSelect.SetData(c1, 24, gdbRD("Daisu"))
                    flexSelect.SetData(c1, 32, gdbRD("CalcQ"))

                    flexSelect.SetData(c1, 33, gdbRD("CalcP"))
                    flexSelect.SetData(c1, 34, gdbRD("Power"))
                    'ランニングコスト
                    Dim wCostval As Long : wCostval = 0
                    ' Power is divided by 1000, multiplied by 720 and then by the configured run
                    ' cost, and the result is stored as a whole number. For example, Power 30 with
                    ' a cost of 25 gives 0.03 × 720 × 25 = 540.
                    wCostval = CSngSafty(gdbRD("Power").ToString) / 1000 * 720 * gIni.sngRunCost
                    flexSelect.SetData(c1, 35, wCostval)

                    flexSelect.SetData(c1, 37, gdbRD("Tanka"))

                    flexSelect.SetData(c1, 40, gdbRD("KikiFlg"))

                    '使用区分
                    syutu = CIntSafty(gdbRD("CalcSyu"))
                    ' CalcSyu 1 and 2 fix the label directly. CalcSyu 0 derives it from KikiFlg,
                    ' where 1, 2 and 21-26 mean individual (12 and 120 are not in this list). Any
                    ' other CalcSyu leaves the label blank.
                    If syutu = 0 Then
                        Select Case gdbRD("KikiFlg")
                            Case 1, 2, 21, 22, 23, 24, 25, 26
                                flexSelect.SetData(c1, 20, "個別")
                            Case Else
                                flexSelect.SetData(c1, 20, "共用室")
                        End Select
                    ElseIf syutu = 1 Then
                        flexSelect.SetData(c1, 20, "個別")
                    ElseIf syutu = 2 Then
                        flexSelect.SetData(c1, 20, "共用室")
                    Else
                        flexSelect.SetData(c1, 20, "")
                    End If

                    ' Column 41 now takes the record's RoomIDSub, replacing the hinCnt written for
                    ' inserted rows. Sub-devices above 0 also take their own drawing ID and room
                    ' type.
                    flexSelect.SetData(c1, 41, gdbRD("RoomIDSub"))
                    If CIntSafty(CStr(gdbRD("RoomIDSub"))) > 0 Then
                        flexSelect.SetData(c1, 36, gdbRD("ZumenID"))
                        flexSelect.SetData(c1, 3, gdbRD("RoomType").ToString)
                    End If

                    ' Column 42 is 0 for KikiFlg 1, 2, 21, 22, 25 and 26. Otherwise it holds
                    ' DuctSw2, and DuctSw2 values 1, 101 and 2 mark column 21 with "○".
                    Select Case gdbRD("KikiFlg")
                        Case 1, 2, 21, 22, 25, 26
                            flexSelect.SetData(c1, 42, 0)
                        Case Else
                            If gdbRD("EffectQ0") = 0 And gdbRD("EffectQ1") = 0 Then
                                flexSelect.SetData(c1, 42, 0)
                                flexSelect.SetData(c1, 42, gdbRD("DuctSw2"))
                                If gdbRD("DuctSw2") = 1 Or gdbRD("DuctSw2") = 101 Or _
                                    gdbRD("DuctSw2") = 2 Then
                                    flexSelect.SetData(c1, 21, "　○") '2015/9/29
                                End If
                                ' When IsQhi_Ten returns 1 for the hinban's flag, column 21 is
                                ' marked unless DuctSw2 is 1000100 or 10001000. A value whose
                                ' AnsiLenB is 7 is then scaled by 10, so 1000100 becomes 10001000.
                                If IsQhi_Ten(GetKikiFlg_N(gdbRD("Hinban").ToString)) = 1 Then
                                    If gdbRD("DuctSw2") = 1000100 Or gdbRD("DuctSw2") = 10001000 Then
                                    Else
                                        flexSelect.SetData(c1, 21, "　○") '2015/9/29
                                    End If
                                    If AnsiLenB(gdbRD("DuctSw2").ToString) = 7 Then
                                        flexSelect(c1, 42) = gdbRD("DuctSw2") * 10
                                    End If
                                End If

                            Else
                                flexSelect.SetData(c1, 42, gdbRD("DuctSw2"))

                                If gdbRD("DuctSw2") = 1 Or gdbRD("DuctSw2") = 101 Or _
                                     gdbRD("DuctSw2") = 2 Then
                                    flexSelect.SetData(c1, 21, "　○") '2015/9/29
                                End If
                                If IsQhi_Ten(GetKikiFlg_N(gdbRD("Hinban").ToString)) = 1 Then
                                    If gdbRD("DuctSw2") = 1000100 Or gdbRD("DuctSw2") = 10001000 Then
                                    Else
                                        flexSelect.SetData(c1, 21, "　○") '2015/9/29
                                    End If
                                    If AnsiLenB(gdbRD("DuctSw2").ToString) = 7 Then
                                        flexSelect(c1, 42) = gdbRD("DuctSw2") * 10
                                    End If
                                End If
                            End If

                    End Select
                    flexSelect.SetData(c1, 43, gdbRD("BikouNote").ToString) '2013/5/17
                    flexSelect.SetData(c1, 48, gdbRD("HinAutoFlg").ToString)

                    'ノッチ数
                    flexSelect.SetData(c1, 50, gdbRD("SelectNotch").ToString)
                    flexSelect.SetData(c1, 51, gdbRD("NotchType").ToString)

                    ' Error handling is reset after each equipment record, so an error in the next
                    ' record's reads outside the Resume Next block is raised.
                    On Error GoTo 0
                    hinCnt = hinCnt + 1
                    c1 = c1 + 1

                Loop
                ' Free merging is set while rows are being built. The grid is switched to
                ' RestrictCols once all rooms are done.
                flexSelect.AllowMerging = Global.C1.Win.C1FlexGrid.AllowMergingEnum.Free

                If hinCnt > 0 Then
                    ' The range is empty (start above end), so no row is set to merge. Row merging would join
                    ' equal neighbours across columns, e.g. 室名 and 用途 of a トイレ row, or two 40.00 airflows.
                    For i = c1 To c1 - hinCnt
                        flexSelect.Rows(i).AllowMerging = True
                    Next
                    '最初の3カラムはマージする
                    For i = 0 To 2
                        ' Columns 0-2 (apply label, floor, room name) may merge, so a
                        ' multi-equipment room shows these once across its rows.
                        flexSelect.Cols(i).AllowMerging = True
                    Next
                End If

            End If
            ' Closed before the next room's query reuses gcmd and gdbRD.
            gdbRD.Close()
        Next


        '***** マージの設定 *****
        flexSelect.AllowMerging = Global.C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols

        ' Under RestrictCols, a column merges only where the columns to its left also merge, so
        ' floor and apply cells merge in groups and room names only inside them.
        flexSelect.Cols(1).AllowMerging = True

        flexSelect.AllowMerging = Global.C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols

        '新フロアでのマージ(2013/02/07)
        flexSelect.Cols(0).AllowMerging = True

        For c1 = 3 To flexSelect.Rows.Count - 1
            ' Rows with a RoomIDSub in column 41 fetch only that sub-device's parts. A row with
            ' column 41 blank fetches every KikiType 0 part of the room.
            If Trim(flexSelect.GetData(c1, 41)) <> "" Then
                gcmd.CommandText = "select * from tblBuzai " & " WHERE RoomID=" & CLngSafty(flexSelect.GetData(c1, 10)) & _
                                    " AND RoomIDSub=" & CLngSafty(flexSelect.GetData(c1, 41)) & " AND KikiType=0 order by RoomID,RoomIDSub,Syu"
            Else
                gcmd.CommandText = "select * from tblBuzai " & " WHERE RoomID=" & CLngSafty(flexSelect.GetData(c1, 10)) & _
                                    " AND KikiType=0 order by RoomID,RoomIDSub,Syu"
            End If
            ' A row with no matching parts has columns 25-27, 29-31, 38, 56 and 57 cleared or
            ' zeroed.
            hinCnt = 0
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
                flexSelect.SetData(c1, 26, "")  'ダクト
                flexSelect.SetData(c1, 25, "")
                flexSelect.SetData(c1, 27, 0)
                flexSelect.SetData(c1, 30, "")
                flexSelect.SetData(c1, 29, "")
                flexSelect.SetData(c1, 31, 0)
                flexSelect.SetData(c1, 38, 0)
                flexSelect.SetData(c1, 56, 0)
                flexSelect.SetData(c1, 57, 0)

            Else
                ' Resume Next covers the whole part loop, so a failing field read leaves that cell
                ' unchanged and moves on.
                On Error Resume Next
                Do While gdbRD.Read
                    ' Syu 1 fills the first part group (columns 25-27 and 38, flag 56), Syu 2 the
                    ' second (29-31 and 39, flag 57), and Syu 11 only column 54. When several
                    ' records share a Syu, the last one read wins.
                    If gdbRD("Syu").ToString = 1 Then
                        flexSelect.SetData(c1, 26, gdbRD("HinbanB").ToString)
                        flexSelect.SetData(c1, 25, gdbRD("HinName").ToString)
                        flexSelect.SetData(c1, 27, gdbRD("Daisu"))
                        flexSelect.SetData(c1, 38, gdbRD("Tanka"))
                        flexSelect(c1, 56) = CIntSafty(gdbRD.Item("Out_Flg").ToString)
                        ' When Out_Flg is not 1 and the part quantity is 0, the flag is forced to
                        ' 1 and the equipment quantity from column 24 is used. For example, 2
                        ' units of equipment with Daisu 0 gives column 27 = 2 and column 56 = 1.
                        If CIntSafty(gdbRD.Item("Out_Flg").ToString) = 1 Then
                        Else
                            If gdbRD("Daisu") = 0 Then
                                flexSelect(c1, 56) = 1    '2015/2/12
                                flexSelect(c1, 27) = flexSelect(c1, 24)  '2015/1/21
                            End If
                        End If

                    End If


                    If gdbRD("Syu").ToString = 2 Then
                        flexSelect.SetData(c1, 30, gdbRD("HinbanB").ToString)
                        flexSelect.SetData(c1, 29, gdbRD("HinName").ToString)
                        flexSelect.SetData(c1, 31, gdbRD("Daisu"))
                        flexSelect.SetData(c1, 39, gdbRD("Tanka"))
                        flexSelect(c1, 57) = CIntSafty(gdbRD.Item("Out_Flg").ToString)
                        If CIntSafty(gdbRD.Item("Out_Flg").ToString) = 1 Then
                        Else
                            If gdbRD("Daisu") = 0 Then
                                flexSelect(c1, 57) = 1    '2015/2/12
                                flexSelect(c1, 31) = flexSelect(c1, 24)   '2015/1/21
                            End If
                        End If
                    End If

                    '2015/4/3 追加
                    If gdbRD("Syu").ToString = 11 Then
                        flexSelect.SetData(c1, 54, gdbRD("HinbanB").ToString) '20151217
                    End If

                Loop
                On Error GoTo 0
            End If
            gdbRD.Close()
        Next

        ' Rows whose product passes IsSizen_Ten and whose column 54 is still empty after the part
        ' pass get a part number from getLVHinban_INI. An empty lookup result leaves the column
        ' empty.
        For c1 = 3 To flexSelect.Rows.Count - 1
            Dim wHinban_Sen As String
            If IsSizen_Ten(GetKikiFlg_N(flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_Hinban))) = 1 Then   '2015/10/22 追加
                If Trim(flexSelect(c1, 54)) = "" Then
                    wHinban_Sen = ""
                    wHinban_Sen = getLVHinban_INI(flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_Hinban))
                    If Trim(wHinban_Sen) <> "" Then

                        flexSelect(c1, 54) = wHinban_Sen '20151217
                    End If
                End If

            End If

        Next

        '*************************************************************************
        ' その他データを取得
        '*************************************************************************


        otherCnt = 0
        ' The other grid takes rooms with KikiType_1 = 1, plus type-6 rooms with KikiType_0 = 1.
        ' Type-6 rooms are therefore listed in both grids.
        gcmd.CommandText = "select * from tblRoom " & " WHERE KikiType_1=1 OR (KikiType_0=1 AND RoomTypeID=6) order by SeqNumber"
        gdbRD = gcmd.ExecuteReader
        Do While gdbRD.Read()
            ' Other rows have no leading tab, so FloorNew is column 0, the name column 1 and the
            ' type column 2. RoomID lands 13 tabs later, in column 15.
            If gdbRD("RoomBlockID") = 12 And gdbRD("RoomType") = "居室(給気)" Then
                frmMain.flexOther.AddItem(gdbRD("FloorNew").ToString & vbTab & _
                                           gdbRD("RoomName").ToString & vbTab & _
                                           "レンジ(排気)" & _
                                           vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                           vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                           gdbRD("RoomID").ToString, _
                                           frmMain.flexOther.Rows.Count - 1)

            ElseIf gdbRD("RoomTypeID") = 6 And gdbRD("KikiType_0") = 1 Then '2014/7/28　追加
                ' A type-6 room reached through KikiType_0 is labelled as supply, with column 25 =
                ' 1 and column 24 = 0 set below.
                frmMain.flexOther.AddItem(gdbRD("FloorNew").ToString & vbTab & _
                                  gdbRD("RoomName").ToString & vbTab & _
                                  "居室(給気)" & _
                                  vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                  vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                  gdbRD("RoomID").ToString, _
                                  frmMain.flexOther.Rows.Count - 1)

            Else
                frmMain.flexOther.AddItem(gdbRD("FloorNew").ToString & vbTab & _
                                           gdbRD("RoomName").ToString & vbTab & _
                                           gdbRD("RoomType").ToString & _
                                           vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                           vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                           gdbRD("RoomID").ToString, _
                                           frmMain.flexOther.Rows.Count - 1)
            End If

            ' otherCnt counts rows added per room here and below. Rows inserted later for extra
            ' equipment records are not counted.
            otherCnt = otherCnt + 1
            If gdbRD("RoomTypeID") = 6 And gdbRD("KikiType_0") = 1 Then
                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 25) = 1
                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 24) = 0
            Else
                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 25) = gdbRD("RoomTypeID")
            End If

            frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 26) = gdbRD("ApplyKbn")

            frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 27) = gdbRD("FloorID")


            '給気風量をセット
            newKikiQ = gdbRD("RoomCapacity") * gdbRD("Ventilation")
            ' Supply airflow is RoomCapacity × Ventilation. For example, 30 × 0.5 shows as 15.00.
            frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 28) = Format(newKikiQ, "0.00")

            '給気を入力している室情報を追加
            refTypeNumber = 0
            ' A type-6 room with KikiType_1 = 1 gets an extra supply row with RoomIDSub 1 in
            ' column 24. refTypeNumber = 1 then keeps sub-device 1 from being added again below.
            If gdbRD("RoomTypeID") = 6 _
                And gdbRD("KikiType_1") = 1 Then
                frmMain.flexOther.AddItem(gdbRD("FloorNew").ToString & vbTab & _
                                          gdbRD("RoomName").ToString & vbTab & _
                                          "居室(給気)" & _
                                          vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                          vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                          gdbRD("RoomID").ToString, _
                                          frmMain.flexOther.Rows.Count - 1)

                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 24) = 1
                otherCnt = otherCnt + 1

                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 25) = 1
                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 26) = gdbRD("ApplyKbn")
                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 27) = gdbRD("FloorID")
                '給気風量をセット
                newKikiQ = gdbRD("RoomCapacity") * gdbRD("Ventilation")
                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 28) = Format(newKikiQ, "0.00")

                frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 24) = 1

                refTypeNumber = 1
            End If

            '給気を入力している室情報を追加
            cmdDevice = New System.Data.OleDb.OleDbCommand
            ' A separate command and reader are used, so gdbRD keeps its position in the room list
            ' while this room's devices are read.
            cmdDevice.Connection = gcnDatabase
            cmdDevice.CommandText = "select * from tblHinban " & " WHERE RoomID=" & CLngSafty(gdbRD("RoomID").ToString) & _
                                    " AND KikiType=1 AND RoomIDSub>0 order by RoomID,RoomIDSub"
            rdDevice = cmdDevice.ExecuteReader
            If rdDevice.HasRows = False Then
            Else
                While rdDevice.Read()
                    ' Each KikiType 1 device with RoomIDSub > 0 adds a row whose column 24 holds
                    ' that RoomIDSub. When the supply row already exists, sub 1 is skipped; for
                    ' example, subs 1, 2 and 3 add rows only for 2 and 3.
                    If refTypeNumber = 0 Or (refTypeNumber = 1 And rdDevice("RoomIDSub") > 1) Then
                        frmMain.flexOther.AddItem(gdbRD("FloorNew").ToString & vbTab & _
                                                  gdbRD("RoomName").ToString & vbTab & _
                                                  gdbRD("RoomType").ToString & _
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                  gdbRD("RoomID").ToString, _
                                                  frmMain.flexOther.Rows.Count - 1)
                        otherCnt = otherCnt + 1

                        frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 25) = 1
                        frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 26) = gdbRD("ApplyKbn")
                        frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 27) = gdbRD("FloorID")

                        newKikiQ = gdbRD("RoomCapacity") * gdbRD("Ventilation")
                        frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 28) = Format(newKikiQ, "0.00")

                        frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 24) = rdDevice("RoomIDSub")
                        frmMain.flexOther.Item(frmMain.flexOther.Rows.Count - 2, 24) = rdDevice("RoomIDSub")
                    End If
                End While
            End If
            rdDevice.Close()
        Loop
        gdbRD.Close()

        ' Same expansion as for the selection grid, starting at row 1. Each room/sub row is
        ' matched to its KikiType 1 equipment by RoomID and RoomIDSub.
        c1 = 1
        intLast = frmMain.flexOther.Rows.Count - 1
        For c2 = 1 To intLast + 50
            hinCnt = 0
            ' The loop stops at the first row whose RoomID gives 0 through CLngSafty.
            If CLngSafty(frmMain.flexOther.GetData(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomID)) = 0 Then Exit For
            gcmd.CommandText = "select * from tblHinban " & _
                               " WHERE RoomID=" & CLngSafty(frmMain.flexOther.GetData(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomID)) & _
                                " AND RoomIDSub=" & CLngSafty(frmMain.flexOther.GetData(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)) & _
                                " AND KikiType=1 order by RoomID,RoomIDSub"

            gdbRD = gcmd.ExecuteReader
            ' A row with no equipment has its product columns blanked. Its RoomIDSub is reset to 0
            ' unless it is 1, the value set for the supply row of a type-6 room.
            If gdbRD.HasRows = False Then
                frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban) = ""
                frmMain.flexOther.Item(c1, 5) = ""
                frmMain.flexOther.Item(c1, 7) = 0
                frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Tanka) = 0
                frmMain.flexOther.Item(c1, 19) = 0

                If frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub) <> 1 Then
                    frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub) = 0
                End If

                c1 = c1 + 1
            Else

                On Error Resume Next
                Do While gdbRD.Read
                    If hinCnt > 0 Then
                        ' Extra records insert a row that copies columns 0-3 and RoomID, with deep
                        ' sky blue text in columns 5-14. The room's first row turns blue when the
                        ' second record arrives.
                        frmMain.flexOther.Rows.Insert(c1)
                        For i = 0 To 3
                            frmMain.flexOther.SetData(c1, i, frmMain.flexOther.GetData(c1 - 1, i))
                        Next

                        frmMain.flexOther.SetData(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomID, frmMain.flexOther.GetData(c1 - 1, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                        frmMain.flexOther.SetData(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub, hinCnt)
                        '行間表示色強制(2013/03/19)
                        Dim R1_Style As C1.Win.C1FlexGrid.CellStyle
                        R1_Style = frmMain.flexOther.Styles.Add("DeepSkyBlue")
                        R1_Style.ForeColor = Drawing.Color.DeepSkyBlue
                        Dim R1_Rng As C1.Win.C1FlexGrid.CellRange
                        R1_Rng = frmMain.flexOther.GetCellRange(c1, 5, c1, 14)
                        R1_Rng.Style = R1_Style

                        '機器区分の色変更
                        If hinCnt = 1 Then
                            Dim ClrStyle2 As C1.Win.C1FlexGrid.CellStyle
                            ClrStyle2 = frmMain.flexOther.Styles.Add("Blue")
                            ClrStyle2.ForeColor = Drawing.Color.Blue
                            Dim rngStyle2 As C1.Win.C1FlexGrid.CellRange
                            rngStyle2 = frmMain.flexOther.GetCellRange(c1 - 1, 5, c1 - 1, 14)
                            rngStyle2.Style = ClrStyle2
                        End If
                    End If

                    If gdbRD("Hinban").ToString = "#" Then
                        frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban) = ""
                        frmMain.flexOther.Item(c1, 5) = ""
                    Else
                        frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban) = gdbRD("Hinban").ToString
                        frmMain.flexOther.Item(c1, 5) = gdbRD("HinName").ToString
                    End If

                    frmMain.flexOther.Item(c1, 7) = gdbRD("Daisu")
                    frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Tanka) = gdbRD("Tanka")
                    frmMain.flexOther.Item(c1, 19) = gdbRD("KikiFlg")
                    ' The record's own RoomIDSub replaces the hinCnt written for an inserted row.
                    frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub) = gdbRD("RoomIDSub")
                    frmMain.flexOther.Item(c1, 23) = gdbRD("DuctSw2")
                    ' DuctSw2 is scaled as in the selection grid: when AnsiLenB returns 7, the
                    ' value is multiplied by 10.
                    If AnsiLenB(gdbRD("DuctSw2").ToString) = 7 Then
                        frmMain.flexOther.Item(c1, 23) = gdbRD("DuctSw2") * 10
                    End If
                    frmMain.flexOther.Item(c1, 29) = gdbRD("HinAutoFlg")

                    On Error GoTo 0
                    hinCnt = hinCnt + 1
                    c1 = c1 + 1

                Loop

                frmMain.flexOther.AllowMerging = Global.C1.Win.C1FlexGrid.AllowMergingEnum.Free

                If hinCnt > 0 Then
                    ' The range is empty (start above end), so no row is set to merge. Row merging would join
                    ' equal neighbours across columns, e.g. 室名 and 用途 of a トイレ row, or two 40.00 airflows.
                    For i = c1 To c1 - hinCnt
                        frmMain.flexOther.Rows(i).AllowMerging = True
                    Next
                    ' Only column 1, the room name, may merge in the other grid.
                    For i = 1 To 1
                        frmMain.flexOther.Cols(i).AllowMerging = True
                    Next
                End If
            End If
            gdbRD.Close()
        Next

        For c1 = 1 To frmMain.flexOther.Rows.Count - 1
            ' Parts are matched on RoomID and RoomIDSub and ordered by Syu, so when Syu 2 and 11
            ' both exist, the Syu 11 Out_Flg is the value left in column 35.
            gcmd.CommandText = "select * from tblBuzai " & _
                               " WHERE RoomID=" & CLngSafty(frmMain.flexOther(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomID)) & _
                               " AND RoomIDSub=" & CLngSafty(frmMain.flexOther(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)) & _
                               " AND KikiType=1 order by RoomID,Syu"
            gdbRD = gcmd.ExecuteReader
            ' A row with no parts has both part groups, their prices and the out flags in columns
            ' 34 and 35 cleared.
            If gdbRD.HasRows = False Then
                frmMain.flexOther.Item(c1, 9) = ""
                frmMain.flexOther.Item(c1, 8) = ""
                frmMain.flexOther.Item(c1, 10) = 0
                frmMain.flexOther.Item(c1, 13) = ""
                frmMain.flexOther.Item(c1, 12) = ""
                frmMain.flexOther.Item(c1, 14) = 0
                frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB1) = 0
                frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB2) = 0
                frmMain.flexOther.Item(c1, 34) = 0
                frmMain.flexOther.Item(c1, 35) = 0
            Else
                On Error Resume Next
                Do While gdbRD.Read
                    ' A row with no product, or with "#", takes no part data; the part number only
                    ' goes to the debug output.
                    If Trim(frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban)) = "" _
                            Or frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban) = "#" Then

                        Debug.Print(gdbRD("HinbanB").ToString)

                    Else

                        ' Syu 1 fills columns 8-10, TankaB1 and flag 34. Syu 2 fills 12-14,
                        ' TankaB2 and flag 35. Syu 11 fills column 32.
                        If gdbRD("Syu").ToString = 1 Then
                            frmMain.flexOther.Item(c1, 9) = gdbRD("HinbanB").ToString
                            frmMain.flexOther.Item(c1, 8) = gdbRD("HinName").ToString
                            frmMain.flexOther.Item(c1, 10) = gdbRD("Daisu")
                            frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB1) = gdbRD("Tanka")
                            frmMain.flexOther(c1, 34) = CIntSafty(gdbRD.Item("Out_Flg").ToString)
                        End If

                        If gdbRD("Syu").ToString = 2 Then
                            frmMain.flexOther.Item(c1, 13) = gdbRD("HinbanB").ToString
                            frmMain.flexOther.Item(c1, 12) = gdbRD("HinName").ToString
                            frmMain.flexOther.Item(c1, 14) = gdbRD("Daisu")
                            frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB2) = gdbRD("Tanka")
                            frmMain.flexOther(c1, 35) = CIntSafty(gdbRD.Item("Out_Flg").ToString)
                        End If

                        If gdbRD("Syu").ToString = 11 Then
                            frmMain.flexOther.Item(c1, 32) = gdbRD("HinbanB").ToString  '20151217
                            frmMain.flexOther(c1, 35) = CIntSafty(gdbRD.Item("Out_Flg").ToString)
                        End If
                    End If

                Loop
                On Error GoTo 0
            End If
            gdbRD.Close()
        Next

        For c1 = 1 To (frmMain.flexOther.Rows.Count - 1)  '2014/02/26
            '[その他]室の機器分岐名称を設定する
            If IsSizen_Ten(GetKikiFlg_N(frmMain.flexOther(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban))) = 1 Then

                ' Only an empty column 32 is filled from getLVHinban_INI, so a part number loaded
                ' from tblBuzai is kept.
                If Trim(frmMain.flexOther(c1, 32)) = "" Then
                    sSelHined = ""
                    sSelHined = getLVHinban_INI(frmMain.flexOther(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban)) 'INIファイルを基に品番取得
                    If Trim(sSelHined) <> "" Then

                        frmMain.flexOther(c1, 32) = sSelHined
                    End If
                End If
            End If

        Next


        For c1 = 1 To frmMain.flexOther.Rows.Count - 1
            ' Column 4 shows "○" when the row's pipe record has a non-blank DuctCode other than
            ' "999". With several records, the last one read decides.
            gcmd.CommandText = "select * from tblDuctPipe " & _
                               " WHERE RoomID=" & CLngSafty(frmMain.flexOther.GetData(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomID)) & _
                               " AND RoomIDSub=" & CLngSafty(frmMain.flexOther.GetData(c1, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)) & _
                               " AND KikiType=1 order by RoomID,RoomIDSub"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
                frmMain.flexOther.Item(c1, 4) = ""

            Else

                Do While gdbRD.Read

                    If Trim(gdbRD("DuctCode").ToString) = "999" Then
                        frmMain.flexOther.Item(c1, 4) = ""
                    ElseIf Trim(gdbRD("DuctCode").ToString) <> "" Then
                        frmMain.flexOther.Item(c1, 4) = "○"
                    Else
                        frmMain.flexOther.Item(c1, 4) = ""
                    End If

                Loop
            End If
            gdbRD.Close()
        Next

        ' Prices are refreshed from GetTanka for the product and for the part numbers in columns
        ' 26 and 30. For example, a stored 12000 with GetTanka returning 12500 becomes 12500,
        ' while a return of 0 keeps the stored price.
        For c1 = 3 To frmMain.flexSelect.Rows.Count - 1
            If Trim(frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_Hinban)) <> "" Then

                hCol = GetTanka(Trim(frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_Hinban)))
                If (hCol > 0) And (hCol <> CLngSafty(frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_Tanka))) Then
                    frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_Tanka) = hCol
                End If

            End If

            If Trim(frmMain.flexSelect(c1, 26)) <> "" Then

                hCol = GetTanka(Trim(frmMain.flexSelect(c1, 26)))

                If (hCol > 0) And (hCol <> CLngSafty(frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_TankaB1))) Then
                    frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_TankaB1) = hCol
                End If
            End If

            If Trim(frmMain.flexSelect(c1, 30)) <> "" Then
                hCol = GetTanka(Trim(frmMain.flexSelect(c1, 30)))
                If (hCol > 0) And (hCol <> CLngSafty(frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_TankaB2))) Then
                    frmMain.flexSelect(c1, SelectTextMatrixIndex.gcintSelectIdx_TankaB2) = hCol

                End If
            End If
        Next

        ' Same price refresh for the other grid: the product, then the part numbers in columns 9
        ' and 13.
        For c1 = 1 To frmMain.flexOther.Rows.Count - 1
            If Trim(frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban)) <> "" Then
                hCol = GetTanka(Trim(frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Hinban)))
                If (hCol > 0) And (hCol <> CLngSafty(frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Tanka))) Then
                    frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_Tanka) = hCol
                End If
            End If
            If Trim(frmMain.flexOther.Item(c1, 9)) <> "" Then
                hCol = GetTanka(Trim(frmMain.flexOther.Item(c1, 9)))
                If (hCol > 0) And (hCol <> CLngSafty(frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB1))) Then
                    frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB1) = hCol
                End If
            End If
            If Trim(frmMain.flexOther.Item(c1, 13)) <> "" Then
                hCol = GetTanka(Trim(frmMain.flexOther.Item(c1, 13)))
                If (hCol > 0) And (hCol <> CLngSafty(frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB2))) Then
                    frmMain.flexOther.Item(c1, OtherTextMatrixIndex.gcintOtherIdx_TankaB2) = hCol
                End If
            End If
        Next


        ' Called after both grids hold all rows, parts and refreshed prices, and before the
        ' trailing blank rows are removed.
        CalcEffect()


        '(2014/04/08)追加
        If frmMain.flexSelect.Rows.Count > 3 Then frmMain.flexSelect.Rows.Count -= 1
        ' With no rooms, the grid has only rows 0-2 after the trim, so selecting row 3 fails and
        ' Resume Next ignores it.
        On Error Resume Next

        frmMain.flexSelect.Row = 3
        frmMain.flexSelect.RowSel = 3
        frmMain.flexSelect.Col = 0
        frmMain.flexSelect.ColSel = frmMain.flexSelect.Cols.Count - 1

        On Error GoTo 0

        ' The other grid's trailing blank row is dropped only when data rows exist. With no rooms
        ' it stays at 2 rows until the check below sets it to 1.
        If frmMain.flexOther.Rows.Count > 2 Then frmMain.flexOther.Rows.Count -= 1
        On Error Resume Next
        frmMain.flexOther.Row = 1
        frmMain.flexOther.RowSel = 1
        frmMain.flexOther.Col = 0
        frmMain.flexOther.ColSel = frmMain.flexOther.Cols.Count - 1
        On Error GoTo 0

        'その他室がない場合、行数を0に(2014/05/08)
        If otherCnt = 0 Then
            ' With no other rooms, only the header row remains.
            frmMain.flexOther.Rows.Count = 1 '2014/07/09
        End If

    End Sub


End Module
