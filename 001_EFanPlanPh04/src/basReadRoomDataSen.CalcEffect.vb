' Judges ventilation for each area of a room plan held in the flexSelect grid and shows the
' verdicts on frmMain. A first pass over the room rows fills per-room volume, required-airflow and
' effective-airflow cells, and marks individually ventilated rooms fit or unfit. The same pass
' sums the common rooms' airflows into the module-level Area_Data array. A rate factor is then
' read from the master product database, and a second pass derives three pass/fail flags per area:
' required airflow, air changes per hour, and supply/exhaust ratio. Last, the area chosen by the
' optApplyKbn options is detailed in labels and every area's first two flags are shown;
' flexAreaCalcArea and flexAreaCalc must already hold their totals, because required airflow and
' capacity are read from them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module basReadRoomDataSen
    ''' <summary>
    ''' Reads and writes frmMain controls directly and stores results in Area_Data, so it must run
    ''' on the UI thread after the grids it reads are filled.
    ''' </summary>
    Sub CalcEffect()
        Dim wVCCnt As Decimal
        Dim wRate, wAreaAll, wAreaCommon, wCapacity, wKobetsuVC, wVC9_0, wVC9_1, wVC, wAve, wVC9_2, wKobetsuKanki, wKanki, wcntE12 As Decimal
        Dim k, i, intEcoMode, intFurikae, j As Short
        Dim strHinban As String
        Dim wAreaName As String = ""
        Dim strSYousa As String
        Dim objBlack As C1.Win.C1FlexGrid.CellStyle
        Dim rngBlack As C1.Win.C1FlexGrid.CellRange
        Dim objBlue As C1.Win.C1FlexGrid.CellStyle
        Dim rngBlue As C1.Win.C1FlexGrid.CellRange
        Dim objRed As C1.Win.C1FlexGrid.CellStyle
        Dim rngRed As C1.Win.C1FlexGrid.CellRange
        Dim objBlack2 As C1.Win.C1FlexGrid.CellStyle
        Dim wTemp As Decimal
        Dim rngBlack2 As C1.Win.C1FlexGrid.CellRange
        Dim intEffectFlg As Short
        Dim sngTekigou, sngEffect As Single
        Dim strTekigou As String
        Dim decSyousa As Decimal
        Dim dblTekigou As Double
        Dim decTmp As Decimal
        Dim strRate As String
        Dim decRate As Decimal
        Dim sngLimit As Single
        Dim strRateDisp As String
        ' Room rows start at row 3; rows 1 and 2 are summary rows written further down. A row
        ' whose RoomIDSub is 0 starts a room and sets the reference text from column 20. Each
        ' following sub row whose column 20 differs gets "個別" instead; for example, a main row "A"
        ' with sub rows "A" and "B" leaves the first sub row alone and rewrites the second.
        For k = 3 To frmMain.flexSelect.Rows.Count - 1
            If CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) = 0 Then
                wAreaName = frmMain.flexSelect.Item(k, 20)
            Else
                If wAreaName <> frmMain.flexSelect.Item(k, 20) Then
                    frmMain.flexSelect.Item(k, 20) = "個別"
                End If
            End If
        Next
        intEcoMode = 1
        ' Mode 0 (optRASA_0 checked) makes column 17 take the EffectQ1-side values (column 18),
        ' and mode 1 the EffectQ0-side values (column 16).
        If frmMain.optRASA_0.Checked Then intEcoMode = 0 Else intEcoMode = 1
        '需要風量有効桁数を求める
        i = 0
        ' Areas are numbered from 1, and Area_Data is indexed from 0, hence every i - 1 below.
        For i = 1 To gintMaxAreaNo
            wAreaAll = 0
            wAreaCommon = 0
            wCapacity = 0
            wKanki = 0
            wVC9_0 = 0
            wVC9_1 = 0
            wVC = 0
            For k = 3 To frmMain.flexSelect.Rows.Count - 1
                ' A row with area number 0 is counted in area 1, so rooms without an area fall
                ' into the first area.
                If (i = CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_AreaNo))) Or (i = 1 And CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_AreaNo)) = 0) Then
                    wAreaAll = wAreaAll + CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_RoomArea))
                    ' Rows marked "個別" in column 0 are judged on their own and stay out of the
                    ' common airflow sums, although their floor area still counts in wAreaAll.
                    If frmMain.flexSelect.GetData(k, 0) = "個別" Then
                        If frmMain.flexSelect.Item(k, 3) = "機器設定なし" Then
                            objBlack = frmMain.flexSelect.Styles.Add("Black")
                            objBlack.ForeColor = Color.Black
                            rngBlack = frmMain.flexSelect.GetCellRange(k, 19, k, 19)
                            rngBlack.Style = objBlack
                            frmMain.flexSelect.Item(k, 19) = " － "
                        Else

                            wKobetsuKanki = CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_NeedQ))
                            wKobetsuVC = CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ))
                            ' Adds the airflows of the following sub rows, stopping at the next
                            ' row whose RoomIDSub is 0. Example: a main row needing 30 with sub
                            ' rows needing 10 and 20 gives a summed need of 60.
                            For j = k + 1 To frmMain.flexSelect.Rows.Count - 1
                                If CIntSafty(frmMain.flexSelect.Item(j, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) = 0 Then Exit For
                                wKobetsuKanki = wKobetsuKanki + CDecSafty(frmMain.flexSelect.Item(j, SelectTextMatrixIndex.gcintSelectIdx_NeedQ))
                                wKobetsuVC = wKobetsuVC + CDecSafty(frmMain.flexSelect.Item(j, SelectTextMatrixIndex.gcintSelectIdx_EffectQ))
                            Next
                            ' Only a room's main row carries the verdict, fit when summed need is
                            ' at most summed effective airflow; sub rows get a dash.
                            If CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) = 0 Then
                                If wKobetsuKanki <= wKobetsuVC Then
                                    objBlue = frmMain.flexSelect.Styles.Add("Blue")
                                    objBlue.ForeColor = Color.Blue
                                    rngBlue = frmMain.flexSelect.GetCellRange(k, 19, k, 19)
                                    rngBlue.Style = objBlue
                                    frmMain.flexSelect.Item(k, 19) = " 適合 "
                                Else
                                    objRed = frmMain.flexSelect.Styles.Add("Red")
                                    objRed.ForeColor = Color.Red
                                    rngRed = frmMain.flexSelect.GetCellRange(k, 19, k, 19)
                                    rngRed.Style = objRed
                                    frmMain.flexSelect.Item(k, 19) = "不適合"
                                End If
                            Else
                                frmMain.flexSelect.Item(k, 19) = " － "
                            End If

                        End If
                    Else
                        ' Common rooms get a dash in the verdict column and feed the per-area
                        ' totals.
                        objBlack2 = frmMain.flexSelect.Styles.Add("Black")
                        objBlack2.ForeColor = Color.Black
                        rngBlack2 = frmMain.flexSelect.GetCellRange(k, 19, k, 19)
                        rngBlack2.Style = objBlack2
                        frmMain.flexSelect.Item(k, 19) = " － "
                        wAreaCommon = wAreaCommon + CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_RoomArea))

                        ' Volume is floor area times height, rounded by fRound_Cap mode 0 and
                        ' written to column 9. Required airflow is the capacity column times
                        ' VentCntAfter, rounded by mode 1 and written to column 14.
                        wTemp = CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_RoomArea)) * CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_RoomHeight))
                        wTemp = fRound_Cap(0, wTemp)
                        frmMain.flexSelect.SetData(k, 9, wTemp)
                        wCapacity = wCapacity + wTemp
                        wTemp = CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_RoomCapacity)) * CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_VentCntAfter))
                        wTemp = fRound_Cap(1, wTemp)
                        frmMain.flexSelect.SetData(k, 14, wTemp)
                        wKanki = wKanki + wTemp
                        ' Only rows with both EffectQ0 and EffectQ1 nonzero reach the factor path.
                        ' There, column 17 is overwritten only when KikiFlg is 13 and DuctSw is
                        ' nonzero: the chosen airflow times the GetEffect factor for the product
                        ' code in column 23, rounded to two decimals through Format.
                        If CSngSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ0)) <> 0 And CSngSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ1)) <> 0 Then
                            Debug.Print(frmMain.flexSelect.Item(k, 40))
                            Debug.Print(frmMain.flexSelect.Item(k, 42))
                            If CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg)) = 13 Then
                                strTekigou = Trim(frmMain.flexSelect.GetData(k, 23))
                                intEffectFlg = 0

                                sngTekigou = 0
                                sngEffect = 0
                                sngTekigou = GetEffect(strTekigou, intEffectFlg)
                                If CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_DuctSw)) <> 0 Then
                                    If intEcoMode = 0 Then
                                        sngEffect = Format((CSngSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ1)) * sngTekigou), "0.00")
                                        frmMain.flexSelect.Item(k, 17) = sngEffect
                                    Else
                                        sngEffect = Format((CSngSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ0)) * sngTekigou), "0.00")
                                        frmMain.flexSelect.Item(k, 17) = sngEffect
                                    End If
                                End If
                            End If
                        Else
                            ' Rows with either effective airflow at zero simply copy the mode's
                            ' airflow column into column 17.
                            If intEcoMode = 0 Then
                                frmMain.flexSelect.Item(k, 17) = frmMain.flexSelect.Item(k, 18)
                            Else
                                frmMain.flexSelect.Item(k, 17) = frmMain.flexSelect.Item(k, 16)
                            End If
                        End If
                        ' Each row's airflows pass through CdecMar2 before being summed, so the
                        ' area totals are sums of already-adjusted row values.
                        wVC9_0 = wVC9_0 + CdecMar2(CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ0)))
                        wVC = wVC + CdecMar2(CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ)))
                        wVC9_1 = wVC9_1 + CdecMar2(CDecSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_EffectQ1)))

                    End If
                End If
            Next

            ' Only area 1's totals go to the summary rows. Row 1 gets total floor area, and row 2
            ' gets common-room area and the three airflow sums as two-decimal strings.
            If i = 1 Then
                decSyousa = wAreaAll
                frmMain.flexSelect.Item(1, 7) = decSyousa
                decSyousa = wAreaCommon
                frmMain.flexSelect.Item(2, 7) = decSyousa
                frmMain.flexSelect.Item(2, 8) = " "
                frmMain.flexSelect.SetUserData(2, 16, Format(wVC9_0, "0.00"))
                frmMain.flexSelect.SetUserData(2, 17, Format(wVC, "0.00"))
                frmMain.flexSelect.SetUserData(2, 18, Format(wVC9_1, "0.00"))
            End If
            ' Required airflow and capacity come from cells (10,10) and (8,10) of the area's
            ' flexAreaCalcArea grid, not from the wKanki and wCapacity sums above. All verdict
            ' fields start at 0, which later code reads as a pass.
            Area_Data(i - 1).NeedQ = CDec(frmMain.flexAreaCalcArea(i).Item(10, 10))
            Area_Data(i - 1).EffectQ = wVC
            Area_Data(i - 1).Kekka_Kanki = 0
            Area_Data(i - 1).KankiCnt0 = 0
            Area_Data(i - 1).KankiCnt = 0
            Area_Data(i - 1).Kekka_Kaisu = 0
            Area_Data(i - 1).EffectQ0 = wVC9_0
            Area_Data(i - 1).EffectQ1 = wVC9_1
            Area_Data(i - 1).Kekka_InOut = 0
            Area_Data(i - 1).Capacity = CDec(frmMain.flexAreaCalcArea(i).Item(8, 10))
        Next

        ' Plan-wide totals are taken from flexAreaCalc; only the rounded required airflow is kept,
        ' as user data on summary cell (2,14).
        wCapacity = CDec(frmMain.flexAreaCalc.Item(8, 10))
        wKanki = CDec(frmMain.flexAreaCalc.Item(10, 10))
        wKanki = fRound_Cap(1, wKanki)
        frmMain.flexSelect.SetUserData(2, 14, wKanki)

        '換気回数を求める
        wRate = 1
        wVC9_2 = 0
        intFurikae = 0

        ' Plan group 1 reads the rate table through one master connection, and every other group
        ' through the other.
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        ' Only the first row by RecNo supplies ACHRate. With no rows the rate stays 1, which
        ' leaves the air-change check unscaled.
        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate WHERE GroupNo=" & L_W.PlanGroupNo & " AND SetFlg<>2 ORDER BY RecNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If Not gdbRDMstHinAuto.HasRows Then
            wRate = 1
        Else
            Do While gdbRDMstHinAuto.Read
                wRate = gdbRDMstHinAuto.Item("ACHRate")
                Exit Do
            Loop

        End If
        gdbRDMstHinAuto.Close()
        For i = 1 To gintMaxAreaNo
            wKanki = Area_Data(i - 1).NeedQ
            wVC = Area_Data(i - 1).EffectQ
            wVC9_0 = Area_Data(i - 1).EffectQ0
            wVC9_1 = Area_Data(i - 1).EffectQ1
            ' Kekka_Kanki is 1 (unfit) only when required airflow exceeds the area's effective
            ' airflow.
            If wKanki <= wVC Then
                Area_Data(i - 1).Kekka_Kanki = 0
            Else
                Area_Data(i - 1).Kekka_Kanki = 1
            End If
            wCapacity = Area_Data(i - 1).Capacity
            wCapacity = fRound_Cap(0, CDecSafty(wCapacity))
            wKanki = fRound_Cap(1, wKanki)
            ' At zero capacity no air-change counts are derived, and KankiCnt, KankiCnt0 and
            ' Kekka_Kaisu keep their reset value 0.
            If wCapacity <> 0 Then
                ' Air changes are truncated, not rounded, to two decimals by scaling by 100,
                ' taking Int and scaling back. Example: 100 / 300 = 0.3333 gives 33.33, then 33,
                ' then 0.33.
                wAve = wKanki / wCapacity
                wAve = wAve * 100
                If wAve = 0 Then
                Else
                    wAve = Int(wAve)

                End If
                wAve = wAve / 100
                Area_Data(i - 1).KankiCnt = wAve

                wVCCnt = wVC / wCapacity
                wVCCnt = wVCCnt * 100
                If wVCCnt = 0 Then
                Else
                    wVCCnt = Int(wVCCnt)
                End If
                wVCCnt = wVCCnt / 100

                Area_Data(i - 1).KankiCnt0 = wVCCnt

                wVC9_2 = wAve
                ' With a rate above 1, the required count is scaled, formatted to three decimals,
                ' and the last digit is cut off. Example: 0.33 × 1.1 = 0.363 gives "0.363", then
                ' "0.36", and the area passes when its effective count is at least 0.36.
                If wRate > 1 Then
                    wVC9_2 = wAve * wRate
                    strSYousa = Format(wVC9_2, "0.000")
                    wVC9_2 = CSngSafty(Left(strSYousa, Len(strSYousa) - 1))
                    If wVC9_2 <= wVCCnt Then
                        Area_Data(i - 1).Kekka_Kaisu = 0
                    Else
                        Area_Data(i - 1).Kekka_Kaisu = 1
                    End If

                Else
                    If wAve <= wVCCnt Then
                        Area_Data(i - 1).Kekka_Kaisu = 0
                    Else
                        Area_Data(i - 1).Kekka_Kaisu = 1
                    End If
                End If
            End If

            '判定に壁面の強化がどこかでもあれば、
            If L_W.Kenzai <> 0 Then
                ' When Kenzai is nonzero, each common row in this area with type 9 or 91 in column
                ' 40 and a product code in column 23 adds GetQ9 for that code times the count in
                ' column 24 to EffectQ1.
                For k = 3 To frmMain.flexSelect.Rows.Count - 1
                    If (i = CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_AreaNo))) Or (i = 1 And CIntSafty(frmMain.flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_AreaNo)) = 0) Then
                        If frmMain.flexSelect.Item(k, 0) <> "個別" Then
                            Select Case frmMain.flexSelect.GetData(k, 40)
                                Case 9, 91
                                    strHinban = Trim(frmMain.flexSelect.GetData(k, 23))
                                    If strHinban <> "" Then
                                        wcntE12 = GetQ9(strHinban)
                                        wcntE12 = wcntE12 * CIntSafty(frmMain.flexSelect.GetData(k, 24))
                                        wVC9_1 = wVC9_1 + CdecMar2(wcntE12)
                                    End If
                                Case Else
                            End Select
                        End If
                    End If
                Next k
                Area_Data(i - 1).EffectQ1 = wVC9_1
            End If

            ' Plans 11–19 give 1, plans 21–29 give 3, and every other plan gives 13; the display
            ' section below chooses which labels to show from this value.
            Select Case L_W.PlanNo
                Case 11 To 19
                    intFurikae = 1
                Case 21 To 29
                    intFurikae = 3
                Case 31 To 39
                    intFurikae = 13
                Case Else
                    intFurikae = 13
            End Select
            ' The ratio is EffectQ1 over EffectQ0 in percent, and 0 when EffectQ0 is 0. The
            ' threshold is 100, lowered to 80 only when Kenzai is nonzero with eco mode 1 and
            ' customer 0 in gIni. Example: 170 / 200 = 85% passes only under the lowered
            ' threshold. With both airflows at 0, Kekka_InOut stays 0.
            If wVC9_0 <> 0 Or wVC9_1 <> 0 Then
                If wVC9_0 = 0 Then
                    dblTekigou = 0
                Else
                    dblTekigou = CDbl((wVC9_1 / wVC9_0) * 100)
                End If
                strRate = Format(dblTekigou, "0.0") & "%"
                decTmp = 100
                If L_W.Kenzai = 0 Then
                    decTmp = 100
                Else
                    If gIni.intEcoMode = 1 And gIni.intCustomer = 0 Then
                        decTmp = 80
                    End If
                End If
                If dblTekigou >= decTmp Then
                    Area_Data(i - 1).Kekka_InOut = 0
                Else
                    Area_Data(i - 1).Kekka_InOut = 1
                End If

            End If

        Next

        ' Scans the eight options for the first one checked. Options 0 and 1 both select area 1.
        ' If none is checked, the loop leaves i at 8.
        i = 0
        Do While i <= 7
            If frmMain.optApplyKbn(i).Checked Then Exit Do
            i = i + 1
        Loop
        If i = 0 Then i = 1
        ' Option 7 leaves the detail labels unchanged.
        If i = 7 Then
            '共用は未サポート
        Else
            '第1系 共用
            frmMain.lblKyouyou.Text = "判定表示" & vbNewLine & "共用" & CStr(i)
            ' The detail labels repeat the per-area arithmetic above, using the selected area's
            ' stored values.
            wKanki = Area_Data(i - 1).NeedQ
            wVC = Area_Data(i - 1).EffectQ
            wVC9_0 = Area_Data(i - 1).EffectQ0
            wVC9_1 = Area_Data(i - 1).EffectQ1
            wKanki = fRound_Cap(1, wKanki)
            frmMain.lblKanki_0.Text = wKanki
            wCapacity = Area_Data(i - 1).Capacity
            wCapacity = fRound_Cap(0, CDecSafty(wCapacity))
            frmMain.lblKanki_2.Text = Format(wVC, "0.00")
            If wKanki <= wVC Then
                frmMain.lblKanki_1.ForeColor = Color.Black
                frmMain.lblKanki_1.Text = "適合"
            Else
                frmMain.lblKanki_1.ForeColor = Color.Red
                frmMain.lblKanki_1.Text = "不適合"
            End If

            ' Here too, formatting to "0.000" and dropping the last character shows a two-decimal
            ' count, for example 0.6 as "0.60回/h".
            If wCapacity <> 0 Then
                If frmMain.mintSyousaiDisp = 1 Then frmMain.panHantei_1.Visible = True

                wAve = wKanki / wCapacity
                wAve = wAve * 100
                If wAve = 0 Then
                Else
                    wAve = Int(wAve)

                End If
                wAve = wAve / 100
                strSYousa = Format(wAve, "0.000")
                frmMain.lblVC_0.Text = Left(strSYousa, Len(strSYousa) - 1) & "回/h"

                wVCCnt = wVC / wCapacity
                wVCCnt = wVCCnt * 100
                If wVCCnt = 0 Then
                Else
                    wVCCnt = Int(wVCCnt)
                End If
                wVCCnt = wVCCnt / 100

                strSYousa = Format(wVCCnt, "0.000")
                frmMain.lblVC_1.Text = Left(strSYousa, Len(strSYousa) - 1) & "回/h"

                wVC9_2 = wAve
                If wRate > 1 Then
                    wVC9_2 = wAve * wRate
                    strSYousa = Format(wVC9_2, "0.000")
                    wVC9_2 = CSngSafty(Left(strSYousa, Len(strSYousa) - 1))
                    ' The percentage is derived from the rate. Example: rate 1.2 gives (1.2 - 1) ×
                    ' 100 = 20, and the message reads "20%増： 0.600 回/h以上で適合" because strSYousa
                    ' still holds three decimals.
                    frmMain.lblKankiMes.Text = ((wRate - 1) * 100) & "%増： " & strSYousa & " 回/h以上で適合"
                    frmMain.lblKankiMes.Visible = True

                    frmMain.lblKankiMes_1.Text = ((wRate - 1) * 100) & "%増： " & strSYousa & " 回/h以上で適合"
                    frmMain.lblKankiMes_1.Visible = True
                    If wVC9_2 <= wVCCnt Then
                        frmMain.lblTekigou_0.ForeColor = Color.Black
                        frmMain.lblTekigou_0.Text = "適合"
                    Else
                        frmMain.lblTekigou_0.ForeColor = Color.Red
                        frmMain.lblTekigou_0.Text = "不適合"
                    End If
                Else
                    frmMain.lblKankiMes.Visible = False
                    frmMain.lblKankiMes_1.Visible = False
                    If wAve <= wVCCnt Then
                        frmMain.lblTekigou_0.ForeColor = Color.Black
                        frmMain.lblTekigou_0.Text = "適合"
                    Else
                        frmMain.lblTekigou_0.ForeColor = Color.Red
                        frmMain.lblTekigou_0.Text = "不適合"
                    End If
                End If
            Else
                ' At zero capacity the count labels are cleared only when the detail display mode
                ' is 1; otherwise they keep their earlier text.
                If frmMain.mintSyousaiDisp = 1 Then
                    frmMain.lblVC_0.Text = ""
                    frmMain.lblVC_1.Text = ""
                    frmMain.lblTekigou_0.Text = ""
                    frmMain.lblKankiMes.Visible = False
                    frmMain.lblKankiMes_1.Visible = False
                End If
            End If
            Select Case L_W.PlanNo
                Case 11 To 19
                    intFurikae = 1
                Case 21 To 29
                    intFurikae = 3
                Case 31 To 39
                    intFurikae = 13
                Case Else
                    intFurikae = 13
            End Select

            ' Both ratio airflows are shown. The percentage and its threshold follow the same rule
            ' as Kekka_InOut above.
            If wVC9_0 <> 0 Or wVC9_1 <> 0 Then

                frmMain.lblVC_2.Text = Format(wVC9_0, "0.00")
                frmMain.lblVC_3.Text = Format(wVC9_1, "0.00")
                If wVC9_0 = 0 Then
                    decRate = 0
                Else
                    decRate = (wVC9_1 / wVC9_0) * 100
                End If
                strRateDisp = Format(decRate, "0.0") & "%"
                sngLimit = 100
                If L_W.Kenzai = 0 Then
                    sngLimit = 100
                Else
                    If gIni.intEcoMode = 1 And gIni.intCustomer = 0 Then
                        sngLimit = 80
                    End If

                End If
                ' The colour always follows the verdict. When Kenzai is 0, the percentage text is
                ' replaced by a plain fit or unfit word and lblKekka_5 is titled.
                If decRate >= sngLimit Then
                    frmMain.lblTekigou_1.ForeColor = Color.Black
                    frmMain.lblTekigou_1.Text = strRateDisp
                    If L_W.Kenzai = 0 Then
                        frmMain.lblKekka_5.Text = "判定"
                        frmMain.lblTekigou_1.Text = "適合"
                    End If
                Else
                    frmMain.lblTekigou_1.ForeColor = Color.Red
                    frmMain.lblTekigou_1.Text = strRateDisp
                    If L_W.Kenzai = 0 Then
                        frmMain.lblKekka_5.Text = "判定"
                        frmMain.lblTekigou_1.Text = "不適合"
                    End If
                End If
                ' Shows the full ratio block when Kenzai is 0 or when eco mode 1 with customer 0
                ' applies. Otherwise plans mapped to 3 or 13 hide it and put lblComment at
                ' lblKekka_3's position, while plans mapped to 1 show the airflows without a
                ' verdict.
                If L_W.Kenzai = 0 Or (gIni.intEcoMode = 1 And gIni.intCustomer = 0) Then
                    frmMain.lblKanki_3.Visible = True

                    If L_W.Kenzai = 0 Then
                        frmMain.lblKanki_5.ForeColor = Color.Red
                        frmMain.lblKanki_5.Visible = True
                    Else
                        frmMain.lblKanki_5.Visible = False
                    End If

                    frmMain.lblKekka_3.Visible = True
                    frmMain.lblKekka_4.Visible = True
                    frmMain.lblKekka_5.Visible = True
                    frmMain.lblVC_2.Visible = True
                    frmMain.lblVC_3.Visible = True
                    frmMain.lblTekigou_1.Visible = True
                    frmMain.lblComment.Visible = False
                Else
                    If intFurikae = 3 Or intFurikae = 13 Then
                        frmMain.lblKanki_3.Visible = True
                        frmMain.lblKanki_5.Visible = False
                        frmMain.lblKekka_3.Visible = False
                        frmMain.lblKekka_4.Visible = False
                        frmMain.lblKekka_5.Visible = False
                        frmMain.lblVC_2.Visible = False
                        frmMain.lblVC_3.Visible = False
                        frmMain.lblTekigou_1.Visible = False
                        frmMain.lblComment.Location = New System.Drawing.Point(frmMain.lblKekka_3.Location.X, frmMain.lblKekka_3.Location.Y)
                        frmMain.lblComment.Visible = True
                    Else
                        frmMain.lblKanki_3.Visible = True
                        frmMain.lblKanki_5.Visible = False
                        frmMain.lblKekka_3.Visible = True
                        frmMain.lblKekka_4.Visible = True
                        frmMain.lblKekka_5.Visible = False
                        frmMain.lblVC_2.Visible = True
                        frmMain.lblVC_3.Visible = True
                        frmMain.lblTekigou_1.Visible = False
                        frmMain.lblComment.Visible = False
                    End If
                End If

            End If
        End If
        ' Every area gets its required-airflow and air-change verdicts, red in 11-point bold when
        ' unfit and black in 12-point bold when fit; Kekka_InOut is not shown here.
        For i = 1 To gintMaxAreaNo
            If Area_Data(i - 1).Kekka_Kanki = 1 Then
                frmMain.lblHantei1(i - 1).ForeColor = Color.Red
                frmMain.lblHantei1(i - 1).Text = "不適合"
                frmMain.lblHantei1(i - 1).Font = New Font("MS UI Gothic", 11, FontStyle.Bold)
            Else
                frmMain.lblHantei1(i - 1).ForeColor = Color.Black
                frmMain.lblHantei1(i - 1).Text = "適合"
                frmMain.lblHantei1(i - 1).Font = New Font("MS UI Gothic", 12, FontStyle.Bold)
            End If
            If Area_Data(i - 1).Kekka_Kaisu = 1 Then
                frmMain.lblHantei2(i - 1).ForeColor = Color.Red
                frmMain.lblHantei2(i - 1).Text = "不適合"
                frmMain.lblHantei2(i - 1).Font = New Font("MS UI Gothic", 11, FontStyle.Bold)
            Else
                frmMain.lblHantei2(i - 1).ForeColor = Color.Black
                frmMain.lblHantei2(i - 1).Text = "適合"
                frmMain.lblHantei2(i - 1).Font = New Font("MS UI Gothic", 12, FontStyle.Bold)
            End If
        Next
    End Sub

End Module
