' Totals the room list by floor and by ventilation area, and fills the area-calculation grids from
' it. CalcFloor first has CalcNeedQ fill each room row's rate, volume and airflow columns (14 to
' 16). Then, for each area number 1 to 6, it sums the matching rows per floor into local arrays.
' It writes floors 1 to 9 and a total column 10 into frmMain.flexAreaCalc, copies that grid into
' flexAreaCalcArea for the area and saves it as an Excel file. At the end it shows area 1 again
' and sets gintMaxAreaNo and gintMultiAreaSw. All rounding goes through fRound_Cap, which reads
' the rules SetMathMethod loads into tblMathMethod, so those rules need to be loaded before
' CalcFloor runs.
Option Strict Off
Option Explicit On
Module basRoomList
    '----------------------------------------------------------------------
    ' <<< 各フロア毎の計算処理 >>>
    '01/03/08
    '対象室数をフロア毎に集計する為に作成した処理である
    '----------------------------------------------------------------------
    Public gintMaxAreaNo As Short
    ''' <summary>
    ''' 1 when gintMaxAreaNo is above 1, else 0. CalcFloor sets both together, and its area-1 totals
    ''' use this flag to decide whether 個別 area is taken out of the shared area.
    ''' </summary>
    Public gintMultiAreaSw As Short
    Public Area_Data(5) As AreaHantei
    Public Structure AreaHantei
        Dim NeedQ As Decimal
        Dim EffectQ As Decimal '有効換気量
        Dim Kekka_Kanki As Decimal '判定結果(換気割合)
        Dim KankiCnt0 As Decimal
        Dim KankiCnt As Decimal
        Dim Kekka_Kaisu As Decimal '判定結果(換気回数)
        Dim EffectQ0 As Decimal
        Dim EffectQ1 As Decimal
        Dim Kekka_InOut As Decimal
        Dim Capacity As Decimal '定員
    End Structure

    ''' <summary>
    ''' In CalcFloor, Area_Calc (value 10) serves as the column index of the all-floor total;
    ''' columns 1 to 9 are floor numbers.
    ''' </summary>
    Public Enum flexAreaCalcCol
        ID = 0
        Area_1 = 1
        Area_2 = 2
        Area_3 = 3
        Area_4 = 4
        Area_tikai = 5
        Area_U2 = 6
        Area_U3 = 7
        Area_U4 = 8
        Area_NON = 9
        Area_Calc = 10
    End Enum
    ''' <summary>
    ''' In CalcFloor, Area_Kentou (value 1) serves as a row index, and row 1 is where CalcFloor
    ''' writes each floor's room-area total.
    ''' </summary>
    Public Enum flexAreaCalcRow
        Floor = 0
        Area_Kentou = 1
        Area_Taisyougai = 2
        Area_Kobetu = 3
        Area_Kyouyou = 4
        Area_Kisai_Ari = 5
        Area_Kisai_Nasi = 6
        Area_Taisyou = 7
        Area_Kiseki = 8
        Area_AllVent = 9
        Area_Need = 10
    End Enum
    ''' <summary>
    ''' Builds the per-floor grids in two passes over flexRoom for each area. The first pass sums
    ''' areas, capacities, rates and airflows by floor. The second pass adds excluded detail rooms
    ''' of ventilation code 3 to the room-area row already written to the grid. Rows with Syousai 0
    ''' are main rows that set the current floor; the rows after them with another Syousai are
    ''' detail rows that use that floor.
    ''' </summary>
    Public Sub CalcFloor()
        Const cMaxFloor As Short = 10

        'フロア毎の換気量計算
        Dim Floor As Short
        ' Arrays are indexed by floor number 0 to 10, with index 10 holding the all-floor totals.
        ' A floor value in column 1 outside 0 to 10 makes the indexing throw, and only floors 1 to
        ' 9 are written to the grid.
        Dim Area_Calc(cMaxFloor) As Decimal
        Dim Area_1(cMaxFloor) As Decimal
        Dim Area_2(cMaxFloor) As Decimal
        Dim Area_3(cMaxFloor) As Decimal
        Dim Area_4(cMaxFloor) As Decimal
        Dim Area_Kyouyou(cMaxFloor) As Decimal
        Dim Area_U2(cMaxFloor) As Decimal
        Dim Area_U3(cMaxFloor) As Decimal
        Dim Area_U4(cMaxFloor) As Decimal
        Dim Area_Kentou(cMaxFloor) As Decimal
        Dim Area_Taisyougai(cMaxFloor) As Decimal
        Dim Area_Kobetu(cMaxFloor) As Decimal
        Dim Capa_Taisyougai(cMaxFloor) As Decimal
        Dim Capa_Kobetu(cMaxFloor) As Decimal
        Dim Capa_Kiseki(cMaxFloor) As Decimal
        Dim Capa_Kentou(cMaxFloor) As Decimal
        Dim Area_AllVent(cMaxFloor) As Decimal
        Dim Area_Need(cMaxFloor) As Decimal
        Dim Area_PreValue(cMaxFloor) As Decimal
        Dim Ki_Kai As Decimal
        Dim Area_Calc_id As Short
        Dim KantaiCnt As Short
        Dim zCnt As Short
        Dim zCol As Short
        Dim Area_Syunyu As Short

        Dim VentKbn As String
        Dim strPnt As String
        Dim strPnt_Pre As String
        Dim strPnt_Oth As String
        strPnt = ""
        Ki_Kai = 0
        ' Set to 1 for a floor that has a shared room with ventilation code 3; only such floors
        ' take part in the second pass.
        Dim Area_OnOff(cMaxFloor) As Decimal
        Dim Mode, VentMethod, AreaNo_Pre, Floor_Oth As Short
        Area_Calc_id = 0
        KantaiCnt = 0
        zCol = 0

        ' With only the header row there are no rooms. The grid's value cells (rows 1 and up,
        ' columns 1 to 10) are zeroed, and the area grids and Excel files are left as they are.
        If frmMain.flexRoom.Rows.Count = 1 Then
            For KantaiCnt = 1 To frmMain.flexAreaCalc.Rows.Count - 1
                For zCol = 1 To 10
                    frmMain.flexAreaCalc.Item(KantaiCnt, zCol) = 0
                Next
            Next

            If L_W.PlanNo = 80 Then gintMaxAreaNo = 0
            Exit Sub
        End If

        '総係数計算(必要な風量を求める)
        For zCnt = 1 To frmMain.flexRoom.Rows.Count - 1
            ' Must come first: the rate in column 14 and the airflow in column 16 that CalcNeedQ
            ' writes are read below as Area_AllVent and Ki_Kai.
            CalcNeedQ(zCnt)
        Next

        'データのある分回る
        For Area_Calc_id = 1 To 6
            ' The floor arrays are shared by all six area passes, so each pass starts from zero.
            For zCnt = 0 To cMaxFloor
                Area_1(zCnt) = 0
                Area_3(zCnt) = 0
                Area_Taisyougai(zCnt) = 0
                Area_Kobetu(zCnt) = 0
                Area_Kyouyou(zCnt) = 0
                Area_Kentou(zCnt) = 0
                Area_2(zCnt) = 0
                Area_4(zCnt) = 0
                Capa_Taisyougai(zCnt) = 0
                Capa_Kobetu(zCnt) = 0
                Capa_Kiseki(zCnt) = 0
                Capa_Kentou(zCnt) = 0
                Area_U2(zCnt) = 0
                Area_U3(zCnt) = 0
                Area_AllVent(zCnt) = 0
                Area_Calc(zCnt) = 0
                Area_Need(zCnt) = 0
                Area_U4(zCnt) = 0
                Area_PreValue(zCnt) = 0
                Area_OnOff(zCnt) = 0
            Next
            gintMaxAreaNo = 1
            Area_Syunyu = 1

            ' Scans main rows from the bottom up. gintMaxAreaNo only rises, and the scan stops at
            ' the first main row whose area number is below the highest seen so far. Example:
            ' bottom-up areas 3, 3, 2 give 3 at the first row, and the scan stops at the 2.
            For KantaiCnt = frmMain.flexRoom.Rows.Count - 1 To 1 Step -1
                If CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.Syousai)) = 0 Then
                    '最終ページの対象ページがあれば、そこまでを１ブロックとし
                    '集計時にブロック数をカウントする
                    If CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.Area)) < gintMaxAreaNo Then
                        Exit For
                    Else
                        Area_Syunyu = 1
                        ' A row with zero area still counts when its ApplyKbnCode is not 3 and
                        ' column 10 or 11 is True.
                        If CDecSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.RoomArea)) = 0 Then
                            If CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.ApplyKbnCode)) = 3 Then
                                Area_Syunyu = 0
                            Else
                                If frmMain.flexRoom.Item(KantaiCnt, 10) = False And frmMain.flexRoom.Item(KantaiCnt, 11) = False Then
                                    Area_Syunyu = 0
                                End If
                            End If
                        End If
                        If Area_Syunyu = 1 Then
                            gintMaxAreaNo = CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.Area))
                        End If
                    End If
                End If
            Next
            If gintMaxAreaNo > 1 Then
                '換気方式が混在している
                gintMultiAreaSw = 1
            Else
                gintMultiAreaSw = 0
            End If

            '--------------------------------------------------------------
            'フロア毎に風量を合計
            Mode = 0
            VentMethod = 0
            For zCnt = 1 To frmMain.flexRoom.Rows.Count - 1
                ' And binds tighter than Or. Rows of this area are taken, and so is every row with
                ' ApplyKbnCode 2 when area 1 is built, whatever that row's own area number.
                If Area_Calc_id = CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.Area)) Or Area_Calc_id = 1 And CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.ApplyKbnCode)) = 2 Then
                    Mode = CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.Syousai))
                    VentMethod = CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.ApplyKbnCode))
                    If Mode = 0 Then
                        VentKbn = Trim$(frmMain.flexRoom.Item(zCnt, 4))
                        strPnt = Trim$(frmMain.flexRoom.Item(zCnt, 3))
                        Floor = 9
                        ' The 9 is overwritten at once; column 1 must convert to a number from 0
                        ' to 10. Detail rows after this row reuse this Floor.
                        Floor = frmMain.flexRoom.Item(zCnt, 1)
                        'フロア毎に各要素を足して行く
                        Select Case strPnt
                            Case "対象外"
                                Area_Taisyougai(Floor) = Area_Taisyougai(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomArea))
                                '定員 add 20010605
                                Capa_Taisyougai(Floor) = Capa_Taisyougai(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomCapacity))
                            Case "個別"
                                Area_Kobetu(Floor) = Area_Kobetu(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomArea))
                                '定員 add 20010605
                                Capa_Kobetu(Floor) = Capa_Kobetu(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomCapacity))

                            ' Shared rooms, blank kind included. Only ventilation codes 3 and 51
                            ' to 56 are summed; any other code adds nothing.
                            Case "共用1", "共用2", "共用3", "共用4", "共用5", "共用6", "共用", ""
                                Select Case VentMethod
                                    Case 3
                                        Area_1(Floor) = Area_1(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomArea))
                                        '定員 add 20010605
                                        Capa_Kiseki(Floor) = Capa_Kiseki(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomCapacity))
                                        ' The rate is assigned, not summed, so the last code-3
                                        ' room on the floor sets it. Heights, by contrast, are
                                        ' added up in Area_PreValue.
                                        Area_AllVent(Floor) = frmMain.flexRoom.Item(zCnt, 14)
                                        Area_Need(Floor) = Area_Need(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.NeedQ))
                                        Area_PreValue(Floor) = Area_PreValue(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomHeight))
                                        Area_OnOff(Floor) = 1
                                    Case 51, 52, 53, 54, 55, 56
                                        Area_Kentou(Floor) = Area_Kentou(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomArea))
                                        '定員 add 20010605
                                        Capa_Kentou(Floor) = Capa_Kentou(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomCapacity))
                                        ' The airflow that CalcNeedQ stored in column 16 is
                                        ' rounded again with rule 1 before it is added to Area_U4.
                                        Ki_Kai = frmMain.flexRoom.Item(zCnt, 16)
                                        Ki_Kai = fRound_Cap(1, Ki_Kai)
                                        Area_U4(Floor) = Area_U4(Floor) + Ki_Kai
                                End Select
                        End Select
                    Else
                        VentKbn = Trim$(frmMain.flexRoom.Item(zCnt, 4))
                        strPnt_Oth = Trim$(frmMain.flexRoom.Item(zCnt, 3))
                        Floor_Oth = 9
                        Floor_Oth = frmMain.flexRoom.Item(zCnt, 1)
                        ' Here VentMethod is the detail row's own code. An excluded detail row on
                        ' the last main row's floor adds to the excluded totals only when its code
                        ' is not 3; code-3 rows are handled in the second pass.
                        If VentMethod <> 3 And Floor = Floor_Oth Then
                            Select Case strPnt_Oth
                                Case "対象外"
                                    Area_Taisyougai(Floor) = Area_Taisyougai(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomArea))
                                    '定員 add 20010605
                                    Capa_Taisyougai(Floor) = Capa_Taisyougai(Floor) + CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomCapacity))
                            End Select
                        End If
                    End If
                End If
            Next zCnt
            '集計！
            For zCnt = 1 To 9
                ' Shared area is only derived when the floor has code-3 shared rooms. Example:
                ' Area_1 100, excluded 10, 個別 20, Kentou 5 gives Area_2 65. In area 1 with several
                ' areas, the 個別 20 is not subtracted, giving 85.
                If Area_1(zCnt) > 0 Then
                    If Area_Calc_id = 1 And gintMultiAreaSw = 1 Then
                        Area_2(zCnt) = Area_1(zCnt) - (Area_Taisyougai(zCnt) + Area_Kentou(zCnt))
                    Else
                        Area_2(zCnt) = Area_1(zCnt) - (Area_Taisyougai(zCnt) + Area_Kobetu(zCnt) + Area_Kentou(zCnt))
                    End If
                    ' Area_PreValue is the sum of the heights of the floor's code-3 rooms. With
                    ' one room of height 2.4, 65 × 2.4 = 156, rounded by rule 0.
                    Area_U2(zCnt) = Area_2(zCnt) * Area_PreValue(zCnt)
                    Area_U2(zCnt) = fRound_Cap(0, Area_U2(zCnt))
                Else
                    Area_2(zCnt) = 0
                    Area_U2(zCnt) = 0
                End If
                ' Area_Kyouyou adds Kentou area to the shared area, and Area_3 adds 個別 area to
                ' that. Area_U3 and Area_4 do the same with the capacity sums and the shared
                ' volume.
                Area_Kyouyou(zCnt) = Area_Kentou(zCnt) + Area_2(zCnt)
                Area_U3(zCnt) = Capa_Kentou(zCnt) + Area_U2(zCnt)
                Area_3(zCnt) = Area_Kobetu(zCnt) + Area_Kyouyou(zCnt)
                Area_4(zCnt) = Capa_Kobetu(zCnt) + Area_U3(zCnt)
                ' When a floor has no code-3 shared room, row 1 falls back to the sum of its
                ' parts, so it still shows the floor's area.
                If Area_1(zCnt) = 0 Then
                    Area_1(zCnt) = Area_Taisyougai(zCnt) + Area_Kobetu(zCnt) + Area_Kyouyou(zCnt)
                End If
                ' Area_Need only decides which formula applies; its amount is not used. Example:
                ' U2 156, rate 0.5 and U4 12.0 give 90.0.
                If Area_Need(zCnt) > 0 Then
                    Area_Calc(zCnt) = Area_U2(zCnt) * Area_AllVent(zCnt) + Area_U4(zCnt)
                Else
                    Area_Calc(zCnt) = Area_U4(zCnt)
                End If
                '集計！
                frmMain.flexAreaCalc.Item(1, zCnt) = Area_1(zCnt) '室面積総和
                frmMain.flexAreaCalc.Item(7, zCnt) = Area_3(zCnt)
                frmMain.flexAreaCalc.Item(2, zCnt) = Area_Taisyougai(zCnt) '計算対象外
                frmMain.flexAreaCalc.Item(3, zCnt) = Area_Kobetu(zCnt) ' 個別部分
                frmMain.flexAreaCalc.Item(4, zCnt) = Area_Kyouyou(zCnt) '共用部分
                frmMain.flexAreaCalc.Item(5, zCnt) = Area_Kentou(zCnt)
                frmMain.flexAreaCalc.Item(6, zCnt) = Area_2(zCnt)
                frmMain.flexAreaCalc.Item(8, zCnt) = Area_4(zCnt)
                frmMain.flexAreaCalc.Item(9, zCnt) = Area_AllVent(zCnt)
                frmMain.flexAreaCalc.Item(10, zCnt) = Area_Calc(zCnt) '必要有効換気量
                '--------------------------------------------------------------
                'Area_Calcだけ小数点以下1なので取り直し
                Ki_Kai = Area_Calc(zCnt)
                Ki_Kai = fRound_Cap(1, Ki_Kai)
                frmMain.flexAreaCalc.Item(10, zCnt) = Ki_Kai
                Area_Calc(zCnt) = Ki_Kai
                'フロアの総合計
                Area_1(10) = Area_1(10) + Area_1(zCnt)
                Area_3(10) = Area_3(10) + Area_3(zCnt)
                Area_Taisyougai(10) = Area_Taisyougai(10) + Area_Taisyougai(zCnt)
                Area_Kobetu(10) = Area_Kobetu(10) + Area_Kobetu(zCnt)
                Area_Kyouyou(10) = Area_Kyouyou(10) + Area_Kyouyou(zCnt)
                Area_Kentou(10) = Area_Kentou(10) + Area_Kentou(zCnt)
                Area_2(10) = Area_2(10) + Area_2(zCnt)
                Area_4(10) = Area_4(10) + Area_4(zCnt)
                Area_Calc(10) = Area_Calc(10) + Area_Calc(zCnt)
                Area_U3(10) = Area_U3(10) + Area_U3(zCnt)
            Next
            frmMain.flexAreaCalc.Item(1, 10) = Area_1(10) '室面積総和
            frmMain.flexAreaCalc.Item(7, 10) = Area_3(10)
            frmMain.flexAreaCalc.Item(2, 10) = Area_Taisyougai(10) '計算対象外
            frmMain.flexAreaCalc.Item(3, 10) = Area_Kobetu(10) ' 個別部分
            frmMain.flexAreaCalc.Item(4, 10) = Area_Kyouyou(10) '共用部分
            frmMain.flexAreaCalc.Item(5, 10) = Area_Kentou(10)
            frmMain.flexAreaCalc.Item(6, 10) = Area_2(10)
            ' Unlike the floor columns (Area_4), the total holds the shared volume without the 個別
            ' rooms. CalcEffect divides the shared area's needed and supplied airflow, which leave
            ' 個別 rooms out too, by this value.
            frmMain.flexAreaCalc.Item(8, 10) = Area_U3(10)
            frmMain.flexAreaCalc.Item(10, 10) = Area_Calc(10) '必要有効換気量
            '--------------------------------------------------------------
            'Area_Calcだけ小数点以下1なので取り直し
            Ki_Kai = Area_Calc(10)
            Ki_Kai = fRound_Cap(1, Ki_Kai)
            frmMain.flexAreaCalc.Item(10, 10) = Ki_Kai
            '-------------------------------------------------
            'フロア毎の面積積算集計処理
            strPnt_Pre = ""
            ' Second pass. Main rows only update Floor; Area_OnOff comes from the first pass.
            For zCnt = 1 To frmMain.flexRoom.Rows.Count - 1
                If Area_Calc_id = CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.Area)) Or Area_Calc_id = 1 And CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.ApplyKbnCode)) = 2 Then
                    Mode = CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.Syousai))
                    VentMethod = CIntSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.ApplyKbnCode))
                    If Mode = 0 Then
                        strPnt = Trim$(frmMain.flexRoom.Item(zCnt, 3))
                        Floor = frmMain.flexRoom.Item(zCnt, 1)
                    Else
                        '------------------------------------------------
                        '換気方式が個別、常時の時の判定
                        strPnt_Pre = Trim$(frmMain.flexRoom.Item(zCnt, 3))
                        AreaNo_Pre = frmMain.flexRoom.Item(zCnt, 1)
                        Select Case strPnt_Pre
                            Case "対象外"
                                ' Only floors with a code-3 shared room qualify. The room's area
                                ' goes into grid row 1 of that floor and of total column 10.
                                ' Because Area_2 was computed earlier, these rooms raise the
                                ' room-area total without lowering the shared area. The += on cell
                                ' values relies on late binding under Option Strict Off.
                                If Area_OnOff(Floor) = 1 Then
                                    If VentMethod = 3 Then
                                        frmMain.flexAreaCalc.Item(flexAreaCalcRow.Area_Kentou, Floor) += CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomArea))
                                        frmMain.flexAreaCalc.Item(flexAreaCalcRow.Area_Kentou, flexAreaCalcCol.Area_Calc) += CDecSafty(frmMain.flexRoom.Item(zCnt, flexRoomTextMatrixIndex.RoomArea))
                                    End If
                                End If
                        End Select
                    End If
                End If
            Next

            '各エリアテーブルにデータをコピーする処理
            For KantaiCnt = 0 To frmMain.flexAreaCalc.Rows.Count - 1
                For zCol = 0 To frmMain.flexAreaCalc.Cols.Count - 1
                    frmMain.flexAreaCalcArea(Area_Calc_id).Item(KantaiCnt, zCol) = frmMain.flexAreaCalc.Item(KantaiCnt, zCol)
                Next
            Next

            '各エリアのExcelシートへ保存
            Dim strwork As String
            ' One file per area in the work folder, replaced on every run.
            strwork = gIni.strWorkFolder & "\" & "flexArea_" & CStr(Area_Calc_id) & ".xls"
            If System.IO.File.Exists(strwork) = True Then System.IO.File.Delete(strwork)

            ' If SaveExcel fails, the error is ignored, the file may be missing, and the remaining
            ' areas are still calculated.
            On Error Resume Next
            frmMain.flexAreaCalcArea(Area_Calc_id).SaveExcel(strwork, "AreaCalc", C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
            On Error GoTo 0
        Next

        'エリアデータをCalc画面エリアシートへコピー
        Area_Calc_id = 1
        ' The main grid held the last area's figures; it is reset to area 1's copy.
        For KantaiCnt = 0 To frmMain.flexAreaCalc.Rows.Count - 1
            For zCol = 0 To frmMain.flexAreaCalc.Cols.Count - 1
                frmMain.flexAreaCalc.Item(KantaiCnt, zCol) = frmMain.flexAreaCalcArea(Area_Calc_id).Item(KantaiCnt, zCol)
            Next
        Next
        ' Row 3 is given row 0's height, and the captions of rows 3 and 10 are set for area 1.
        frmMain.flexAreaCalc.Rows.Item(3).HeightDisplay = frmMain.flexAreaCalc.Rows.Item(0).HeightDisplay
        frmMain.flexAreaCalc.Rows.Item(3).Caption = "　（内、個別部分）"
        frmMain.flexAreaCalc.Rows.Item(10).Caption = "必要有効換気量(共用1)"
        gintMaxAreaNo = 1
        '最終エリア検索
        Dim Mode1 As Short
        Mode1 = 1
        ' Repeats the highest-area search from the loop, using Mode1, so both globals hold its
        ' result when CalcFloor returns.
        For KantaiCnt = frmMain.flexRoom.Rows.Count - 1 To 1 Step -1
            If CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.Syousai)) = 0 Then
                '最終ページの対象ページがあれば、そこまでを１ブロックとし
                '集計時にブロック数をカウントする
                If CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.Area)) < gintMaxAreaNo Then
                    Exit For
                Else
                    Mode1 = 1
                    If CDecSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.RoomArea)) = 0 Then
                        If CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.ApplyKbnCode)) = 3 Then
                            Mode1 = 0
                        Else
                            If frmMain.flexRoom.Item(KantaiCnt, 10) = False And frmMain.flexRoom.Item(KantaiCnt, 11) = False Then
                                Mode1 = 0
                            End If
                        End If
                    End If
                    If Mode1 = 1 Then
                        gintMaxAreaNo = CIntSafty(frmMain.flexRoom.Item(KantaiCnt, flexRoomTextMatrixIndex.Area))
                    End If
                End If
            End If
        Next
        If gintMaxAreaNo > 1 Then
            '換気方式が混在している
            gintMultiAreaSw = 1
        Else
            gintMultiAreaSw = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills columns 14 to 16 of one room row: the needed rate, the rounded volume, and the airflow
    ''' from volume times Venti_After. CalcFloor calls it for every row before summing.
    ''' </summary>
    Public Sub CalcNeedQ(ByVal intRow As Short)
        Dim MyNeedQ As Decimal
        Dim EffectQ As Decimal
        Dim AreaHi As Decimal
        Dim VentMax As Decimal
        Dim CalcQ As Decimal
        Dim strVentChk As String

        '１．検査対象(VentChk=true)か、していないか？
        Dim intVentChk As Short
        ' Runs the query through the shared gcmd and gdbRD once per room row. Every record
        ' overwrites intVentChk, so the last record's VentChk decides, and an empty value counts
        ' as 0.
        intVentChk = 0
        gcmd.CommandText = "select * from tblBukken "
        gdbRD = gcmd.ExecuteReader
        Do While gdbRD.Read
            If gdbRD.Item("VentChk").ToString() = "" Then
                intVentChk = 0
            Else
                strVentChk = gdbRD.Item("VentChk")
                intVentChk = CIntSafty(strVentChk)
            End If
        Loop
        gdbRD.Close()


        ' Column 13 holds the room's rate. When checking is on, that rate and the value in column
        ' 9 pick a stepped rate from the table below.
        EffectQ = frmMain.flexRoom.Item(intRow, 13)
        If intVentChk = 1 Then '検査対象
            VentMax = frmMain.flexRoom.Item(intRow, 9)
            ' Matches only exactly 0.3, 0.5 or 0.7; any other rate leaves MyNeedQ at 0. Example:
            ' rate 0.5 with 4.0 in column 9 fails the 2.9 and 3.9 tests and passes 5.8, giving
            ' 0.3.
            Select Case EffectQ
                Case 0.3D
                    If VentMax < 3.5 Then
                        MyNeedQ = 0.3
                    ElseIf VentMax < 6.9 Then
                        MyNeedQ = 0.2
                    ElseIf VentMax < 13.8 Then
                        MyNeedQ = 0.1
                    Else
                        MyNeedQ = 0.05
                    End If
                Case 0.5D
                    If VentMax < 2.9 Then
                        MyNeedQ = 0.5
                    ElseIf VentMax < 3.9 Then
                        MyNeedQ = 0.4
                    ElseIf VentMax < 5.8 Then
                        MyNeedQ = 0.3
                    ElseIf VentMax < 11.5 Then
                        MyNeedQ = 0.2
                    Else
                        MyNeedQ = 0.1
                    End If
                Case 0.7D
                    If VentMax < 2.7 Then
                        MyNeedQ = 0.7
                    ElseIf VentMax < 3.3 Then
                        MyNeedQ = 0.6
                    ElseIf VentMax < 4.1 Then
                        MyNeedQ = 0.5
                    ElseIf VentMax < 5.4 Then
                        MyNeedQ = 0.4
                    ElseIf VentMax < 8.1 Then
                        MyNeedQ = 0.3
                    ElseIf VentMax < 16.1 Then
                        MyNeedQ = 0.2
                    Else
                        MyNeedQ = 0.1
                    End If
            End Select
        Else
            ' Without checking, the room's own rate is used unchanged.
            MyNeedQ = EffectQ
        End If

        frmMain.flexRoom.Item(intRow, 14) = MyNeedQ
        ' Volume = area × height, rounded by rule 0. Example: 20 × 2.4 = 48.
        AreaHi = CDecSafty(frmMain.flexRoom.Item(intRow, flexRoomTextMatrixIndex.RoomArea)) * CDecSafty(frmMain.flexRoom.Item(intRow, flexRoomTextMatrixIndex.RoomHeight))
        AreaHi = fRound_Cap(0, AreaHi)
        frmMain.flexRoom.Item(intRow, 15) = AreaHi

        ' EffectQ is reused to hold Venti_After. Example: 48 × 0.5 = 24.0 after rule-1 rounding.
        EffectQ = CDecSafty(frmMain.flexRoom.Item(intRow, flexRoomTextMatrixIndex.Venti_After))
        CalcQ = AreaHi * EffectQ
        CalcQ = fRound_Cap(1, CalcQ)
        frmMain.flexRoom.Item(intRow, 16) = CalcQ


    End Sub
    ''' <summary>
    ''' intID indexes tblMathMethod, so it must be 0 or 1. The rule is converted to fRound's digits
    ''' and mode code. Example: PositionS 2 gives 1 digit. A Method outside 1 to 4 leaves code 0,
    ''' the same code Method 2 maps to.
    ''' </summary>
    Function fRound_Cap(ByVal intID As Short, ByVal MyVal As Decimal) As Decimal
        Const eudNone As Decimal = 9
        Const eudroundup As Decimal = 0
        Const eudroundDown As Decimal = 2
        Const eudroundMath As Decimal = 1
        Dim PosSw As Short

        Dim intMath As Short
        intMath = 0
        PosSw = 0
        ' PositionS 0 and 1 both give 0 digits.
        PosSw = CShort(tblMathMethod(intID).PositionS - 1)
        If PosSw < 0 Then PosSw = 0

        Select Case tblMathMethod(intID).Method
            Case 1
                intMath = eudNone
            Case 2
                intMath = eudroundup
            Case 3
                intMath = eudroundDown
            Case 4
                intMath = eudroundMath
        End Select

        fRound_Cap = fRound(MyVal, PosSw, intMath, 0)
    End Function
    ''' <summary>
    ''' One rounding rule for fRound_Cap: Method 1 to 4 as fRound_Cap maps them (1 none), PositionS
    ''' the number of decimals plus 1.
    ''' </summary>
    Public Structure MathMethod
        Dim Method As Short         '丸め方法
        Dim PositionS As Short      '丸め位置（小数点以下の桁数＋１）
    End Structure
    ''' <summary>
    ''' Indexed by the rule ID that fRound_Cap is given: 0 room volume, 1 airflow.
    ''' </summary>
    Public tblMathMethod(1) As MathMethod

    ''' <summary>
    ''' Clears the rounding rules and reads them from tblMathMethod (ID, Method, PositionS) of
    ''' MethodDB.mdb: the user's copy in the User folder, or the master in the Msta folder when the
    ''' user has none. A rule without a row stays cleared (Method 0, whole numbers).
    ''' </summary>
    Public Sub SetMathMethod()
        Dim strFile As String
        Dim cn As System.Data.OleDb.OleDbConnection
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim rd As System.Data.OleDb.OleDbDataReader
        Dim intID As Short

        ' Resets both rules to defaults, so nothing from an earlier load survives when no file or
        ' row is found.
        ReDim tblMathMethod(1)

        strFile = gIni.strUserFolder & "\MethodDB.mdb"
        ' The user's copy takes precedence over the master copy. If neither exists, the rules stay
        ' cleared.
        If My.Computer.FileSystem.FileExists(strFile) = False Then
            strFile = gIni.strMstaFolder & "\MethodDB.mdb"
            If My.Computer.FileSystem.FileExists(strFile) = False Then Exit Sub
        End If

        cn = New System.Data.OleDb.OleDbConnection
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile
        cn.Open()
        cmd = New System.Data.OleDb.OleDbCommand
        cmd.Connection = cn
        cmd.CommandText = "select * from tblMathMethod order by ID"
        rd = cmd.ExecuteReader()
        Do While rd.Read()
            intID = CIntSafty(rd("ID").ToString)
            ' IDs outside 0 to 1 are ignored. When an ID repeats, the later row overwrites the
            ' earlier one.
            If intID >= 0 And intID <= UBound(tblMathMethod) Then
                tblMathMethod(intID).Method = CIntSafty(rd("Method").ToString)
                tblMathMethod(intID).PositionS = CIntSafty(rd("PositionS").ToString)
            End If
        Loop
        rd.Close()
        cn.Close()
    End Sub
End Module
