' Reads fan flow and pressure points from the frmMain.flexPQPoint grid and traces a duct pressure
' curve against them. GetPqPointSpline finds rows whose column 5 equals intNoti and whose trimmed
' columns 2 and 3 equal gstrFilter1 and gstrFilter2. It loads the "Q" row into the flow array and
' the "P" row into the pressure array, and if no flow is found it rescans without the filters.
' DisplayPQPipeSpline may plot first, then calls GetPqPointSpline and steps the flow through
' CalcDuctPipe or CalcDuctPipeMulti into gdblCalcZX and gdblCalcZY. mintPQ_CNT, gsngMaxFuryo,
' gsngMaxSeiatu and gsngDC_MIN are written here as shared results.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module basPqPrintSpline

    Public Const NS As Short = 6
    Public gintCalcTei As Short
    Public gsngMaxFuryoH As Single
    Public gintNoch As Short
    Public Const mciPQ_CNT As Short = 50
    Public mintPQ_CNT As Short
    Public mintDC As Short

    Public gsngMaxFuryo As Double
    Public gsngMaxSeiatu As Double
    Public gsngDC_MIN As Double

    ''' <summary>
    ''' Truncated to six decimals, so any calculation using this constant carries only that
    ''' precision.
    ''' </summary>
    Public Const PI As Double = 3.141592
    ''' <summary>
    ''' The posBu indexes run 0 to 12, matching BuLineCnt of 13, and the posDu indexes run 0 to 14,
    ''' matching DuLineCnt of 15; keep each count equal to its highest index plus one when adding a
    ''' position.
    ''' </summary>
    Public Const posTop As Short = 2
    Public Const posLeft As Short = 3
    Public Const posBuPos As Short = 1
    Public Const BuLineCnt As Short = 13
    Public Const DuLineCnt As Short = 15
    Public Const posHinban As Short = 0
    Public Const posID As Short = 1
    Public Const posKigou As Short = 2
    Public Const posBuQ As Short = 3
    Public Const posBuSizeB As Short = 4
    Public Const posBuSize As Short = 5
    Public Const posBuSizeW As Short = 6
    Public Const posBuSizeL As Short = 7
    Public Const posBuQs As Short = 8
    Public Const posBuDs As Short = 9
    Public Const posBuPv As Short = 10
    Public Const posBuPs As Short = 11
    Public Const posBuP1 As Short = 12
    Public Const posDuQ As Short = 3
    Public Const posDuQs As Short = 4
    Public Const posDuSize As Short = 5
    Public Const posDuSizeW As Short = 6
    Public Const posDuSizeL As Short = 7
    Public Const posDuDs As Short = 8
    Public Const posDuPv As Short = 9
    Public Const posDuLen As Short = 10
    Public Const posDuMas As Short = 11
    Public Const posDuPs As Short = 12
    Public Const posDuCnt As Short = 13
    Public Const posDuP1 As Short = 14
    Public gintDuctCalc_UpSw As Short
    Public gintDuctCalc_ColPos As Short

        Public gintQs_Out As Short = 0
        Public gstrFilter1 As String = "" '絞込み時の条件（相似型）
        Public gstrFilter2 As String = "" '絞込み時の条件（番号）
        Public SelectRASA As Short = 0
        Public SelectNoti As Short = 0
        Public gintDuctPQ_S2030 As Short = 0
        Public gintDuctLen_S As Short = 0
        Public mintBR1Col As Short = 0
        Public mintBR2Col As Short = 0

        ''' <summary>
        ''' Both arrays must hold at least 51 elements, because indexes 0 to 50 are cleared on
        ''' entry. intHz is overwritten with L_W.Hz, and the maxima come back through sngMaxFuryo
        ''' and sngMaxSeiatu. The function returns True in every case.
        ''' </summary>
        Public Function GetPqPointSpline(ByRef intNoti As Short, ByRef intHz As Short, _
                        ByRef intRA As Short, _
                        ByRef sngMstQ() As Single, ByRef sngMstP() As Single, _
                        ByRef strHinban As String, _
                        ByRef sngMaxFuryo As Single, ByRef sngMaxSeiatu As Single, _
                        ByRef intPipeSw As Short) As Boolean
            Dim mblnFind As Boolean = False
            Dim intNx As Short = 0
            Dim r As Short
            Dim intRAt As Short
            Dim intNotit As Short

            ' Clearing first keeps values from an earlier call out of entries beyond this call's
            ' point count.
            For intNx = 0 To 50
                sngMstQ(intNx) = 0.0#
                sngMstP(intNx) = 0.0#
            Next

            intHz = L_W.Hz

            ' Stays 0 when no row matches, so callers then see no points.
            mintPQ_CNT = 0

            ' 最大風量、静圧を求める(指定Ｗの台数間で比較）
            sngMaxFuryo = 0
            sngMaxSeiatu = 0.0#

            ' Column 8 marks a row as "Q" or "P", column 9 holds its point count and the values
            ' start at column 10. A count of 5 reads columns 10 to 14, and a count above 51 would
            ' index past the arrays. The last grid row is not scanned.
            For r = 0 To frmMain.flexPQPoint.Rows.Count - 2
                intRAt = frmMain.flexPQPoint(7, r).Value
                intNotit = frmMain.flexPQPoint(5, r).Value
                If intNoti = intNotit Then
                    ' Both filters must match exactly after trimming, so an empty filter matches
                    ' only a blank cell.
                    If gstrFilter1 = Trim(frmMain.flexPQPoint(2, r).Value) And gstrFilter2 = Trim(frmMain.flexPQPoint(3, r).Value) Then

                        ' データ取得をPQデータから格納してからとる
                        mintPQ_CNT = frmMain.flexPQPoint(9, r).Value
                        ' When several matching rows are "Q", the last one wins. A shorter later
                        ' row leaves the earlier row's values in the entries past its count.
                        If frmMain.flexPQPoint(8, r).Value = "Q" Then
                            For intNx = 0 To mintPQ_CNT - 1
                                sngMstQ(intNx) = basCommon.CSngSafty(frmMain.flexPQPoint(10 + intNx, r).Value)     ' 風量

                                ' The maximum starts at 0, so a row of zero or negative flows
                                ' leaves it at 0 and triggers the unfiltered rescan.
                                If sngMaxFuryo < sngMstQ(intNx) Then
                                    sngMaxFuryo = sngMstQ(intNx)
                                End If
                            Next
                            mblnFind = True
                        End If

                        If frmMain.flexPQPoint(8, r).Value = "P" Then
                            For intNx = 0 To mintPQ_CNT - 1
                                sngMstP(intNx) = basCommon.CSngSafty(frmMain.flexPQPoint(10 + intNx, r).Value)      ' 静圧

                                If sngMaxSeiatu < sngMstP(intNx) Then
                                    sngMaxSeiatu = sngMstP(intNx)
                                End If
                            Next

                            ' 差締め圧力条件の追加
                            gsngDC_MIN = 0.0#
                            gsngDC_MIN = basCommon.CSngSafty(frmMain.flexPQPoint(60, r).Value)
                        End If

                    End If
                End If
            Next

            ' The rescan matches on intNoti alone. sngMaxSeiatu is not reset first, so a pressure
            ' maximum from the first pass carries over and can only grow.
            If sngMaxFuryo = 0 Then
                For r = 0 To frmMain.flexPQPoint.Rows.Count - 2

                    intRAt = frmMain.flexPQPoint(7, r).Value
                    intNotit = frmMain.flexPQPoint(5, r).Value
                    If intNoti = intNotit Then

                        ' データ取得をPQデータから格納してからとる
                        mintPQ_CNT = frmMain.flexPQPoint(9, r).Value

                        If frmMain.flexPQPoint(8, r).Value = "Q" Then
                            For intNx = 0 To mintPQ_CNT - 1
                                sngMstQ(intNx) = basCommon.CSngSafty(frmMain.flexPQPoint(10 + intNx, r).Value)    ' 風量

                                If sngMaxFuryo < sngMstQ(intNx) Then
                                    sngMaxFuryo = sngMstQ(intNx)
                                End If
                            Next
                            mblnFind = True
                        End If

                        If frmMain.flexPQPoint(8, r).Value = "P" Then
                            For intNx = 0 To mintPQ_CNT - 1
                                sngMstP(intNx) = basCommon.CSngSafty(frmMain.flexPQPoint(10 + intNx, r).Value)      ' 静圧

                                If sngMaxSeiatu < sngMstP(intNx) Then
                                    sngMaxSeiatu = sngMstP(intNx)
                                End If
                            Next
                        End If
                    End If

                Next
            End If
            ' Published for other code, widened to Double.
            gsngMaxFuryo = sngMaxFuryo
            gsngMaxSeiatu = sngMaxSeiatu
            mblnFind = True
            GetPqPointSpline = mblnFind

        End Function

        ''' <summary>
        ''' intMode 1 draws the curve first, on frmHinPQDuctMulti when mintPQDuctMode is 3 and on
        ''' frmHinPQDuct otherwise. The curve points are computed only when L_W.PlanNo is below 50.
        ''' </summary>
        Public Sub DisplayPQPipeSpline(ByRef intMode As Short, ByRef strHinban As String, _
              ByRef intRASA As Short, ByRef sngQ0 As Single, ByRef sngP0 As Single)

            Dim intHz As Short = L_W.Hz '周波数
            Dim fntPQ As New Font("ＭＳ Ｐゴシック", 9.75F)
            Dim strQ0 As String
            Dim strP0 As String
            Dim sngMaxFuryo As Single
            Dim sngMaxSeiatu As Single
            Dim intNx As Short
            Dim sngQx As Single
            Dim sngPx As Single
            Dim sngDtQ As Single
            Dim sngDtP As Single

            '** 配置図を描写するの時 
            If intMode = 1 Then

                If mintPQDuctMode = 3 Then

                    PQ_PlotPipeSpline(frmHinPQDuctMulti.picPQ, strHinban, intHz, sngQ0, sngP0, intMode, intRASA)
                Else

                    PQ_PlotPipeSpline(frmHinPQDuct.picPQ, strHinban, intHz, sngQ0, sngP0, intMode, intRASA)
                End If

            End If

            '******PQデータ格納******
            fntPQ.Dispose()
            If L_W.PlanNo < 50 Then

                strQ0 = CStr(sngQ0)
                strP0 = CStr(sngP0)

                sngMaxFuryo = 0.0# ' 最大風量、静圧を求める(指定Ｗの台数間で比較）
                sngMaxSeiatu = 0.0#
                intNx = 0
                sngQx = 0.0#
                sngDtQ = 0.0#

                Dim sngXQ(50) As Single
                Dim sngXP(50) As Single

                ' Passing the literals 1 makes GetPqPointSpline match rows whose column 5 is 1,
                ' whatever the caller's mode.
                GetPqPointSpline(1, intHz, intRASA, sngXQ, sngXP, strHinban, sngMaxFuryo, sngMaxSeiatu, 1)     ' PQデータ取得

                ' Clears all 501 entries so that points from an earlier, longer curve do not
                ' remain past this one.
                For intNx = 0 To 500
                    gdblCalcZX(intNx) = 0.0#
                    gdblCalcZY(intNx) = 0.0#
                Next

                ' A zero operating pressure skips the curve and leaves both arrays all zero.
                If sngP0 = 0.0# Then
                Else
                    ' Despite its name this is a flow step, one twentieth of the maximum flow.
                    ' With a maximum of 100 the step is 5, so points run from sngXQ(0) up to
                    ' sngXQ(0)+100 at index 20.
                    sngDtP = sngMaxFuryo / 20
                    sngPx = 0.0#

                    For intNx = 0 To 20
                        If intNx = 0 Then
                            sngQx = sngXQ(intNx)
                        Else
                            sngQx = sngPx + sngDtP
                        End If

                        If mintPQDuctMode = 3 Then
                            ' The result comes back in sngDtQ, which is then compared with the
                            ' maximum static pressure and stored as the Y value.
                            CalcDuctPipeMulti(-1, intRASA, sngQx, sngDtQ)
                        Else
                            CalcDuctPipe(-1, intRASA, sngQx, sngDtQ)
                        End If

                        ' The first point above the fan's maximum pressure is not stored, so the
                        ' curve ends at the last point within range and the rest of the entries
                        ' stay zero.
                        If sngDtQ > sngMaxSeiatu Then
                            Exit For
                        End If

                        gdblCalcZX(intNx) = sngQx
                        gdblCalcZY(intNx) = sngDtQ
                        ' Holds this flow so that the next pass adds one step to it.
                        sngPx = sngQx
                    Next intNx


                End If
            End If

        End Sub

    End Module
