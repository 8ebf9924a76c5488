''' <summary>
''' Fits a natural cubic spline through the fan's master flow–pressure points, samples it into a
''' polyline for drawing, and finds where that fan curve meets the duct resistance curve. mSpline
''' must run first. It fixes mintDC and fills gdblCalcX/gdblCalcY with the sampled curve, with
''' gintCalcCnt valid entries. It also leaves the segment widths and second derivatives in
''' gdblCalcH/gdblCalcU. mPQ_Plot rebuilds the same knot set from mintDC and reuses those
''' coefficients to evaluate the curve exactly during a bisection search. PQ_pointSpline only reads
''' the sampled polyline.
''' </summary>
Module basSpline
    ''' <summary>
    ''' Results shared between the routines: sampled points (X flow, Y pressure), plus the width and
    ''' second derivative of each spline segment. The arrays run from index 0 to 500, and mSpline
    ''' writes at most 500 sample points.
    ''' </summary>
    Public gdblCalcX(500), gdblCalcY(500), gdblCalcH(500), gdblCalcU(500), gdblCalcZX(500), gdblCalcZY(500) As Double
    Public gintCalcCnt As Short


    Private Structure Point2D
        Public x As Double
        Public y As Double
    End Structure

    ''' <summary>
    ''' Builds knots from the master points, solves for the spline second derivatives and writes
    ''' about 100 samples to the shared arrays. When the last master pressure is nonzero, master
    ''' point 0 is kept out of the spline as a separate lead-in point, and a closing point at
    ''' pressure 0 is appended.
    ''' </summary>
    Sub mSpline(ByRef sngMstQ() As Single, ByRef sngMstP() As Single)

        Dim a(,) As Double
        Dim c(,) As Double
        Dim b() As Double
        Dim u() As Double
        Dim w() As Double
        Dim h() As Double
        Dim i As Short
        Dim cnt As Short
        Dim dc As Short
        Dim AllLength, x0, y0, diffX, diffY As Double
        Dim ii As Short
        Dim sjj As Short
        Dim f As Short
        ' Knot buffer indexed 0 to cnt, so it holds at most 51 knots.
        Dim Point(50) As Point2D

        If (Not (mintPQ_CNT = 0)) Then

            'マスター点は最大で50だった
            ReDim h(50), a(50, 51), b(50)
            ReDim u(50), w(50), c(499, 1)

            Dim sj As Short = L_W.Hz
            If sj = 50 Then
                f = 0
            Else
                f = 21
            End If

            If sngMstP(mintPQ_CNT - 1) = 0 Then '突風P[min]が０の場合、を示す
                mintDC = 0
            End If

            dc = mintDC
            cnt = mintPQ_CNT + 1

            cnt = mintPQ_CNT + 1 + dc
            cnt = mintPQ_CNT - 1 + dc

            If cnt < 0 Then
                Exit Sub
            End If

            ' mintDC ends as 0 when the last master pressure is 0, so every master point is a
            ' knot. Otherwise it ends as -1 and the knots start at master point 1. mPQ_Plot reads
            ' this value afterwards.
            If sngMstP(mintPQ_CNT - 1) <> 0 Then '突風P[min]が０で無い場合、を示す
                mintDC = -1
                dc = mintDC

                ' cnt is the index of the last knot: with 6 master points it is 5 when dc is 0 and
                ' 4 when dc is -1.
                cnt = mintPQ_CNT - 1 + dc
            End If

            ' At least three knots (cnt >= 2) are needed so the tridiagonal system has an interior
            ' row.
            If cnt < 2 Then
                MsgBox("PQｸﾞﾗﾌ描画用ﾃﾞｰﾀに問題があります。" & vbLf & "処理を中止します。", MsgBoxStyle.Information)
                Exit Sub
            End If

            If dc = -1 Then
                x0 = sngMstQ(0)
                y0 = sngMstP(0)
            End If

            For i = 0 To cnt
                Point(i).x = sngMstQ(i)
                Point(i).y = sngMstP(i)
            Next

            ' With dc = -1 the knots shift by one place, so master point 0 survives only as the
            ' saved (x0, y0).
            If dc = -1 Then
                For i = 0 To cnt
                    Point(i).x = sngMstQ(i + 1)
                    Point(i).y = sngMstP(i + 1)
                Next
            End If

            ' Knot flows must strictly increase; two equal flows give h = 0 and a division by zero
            ' in the equations below.
            For i = 0 To cnt - 1
                h(i) = Point(i + 1).x - Point(i).x
            Next

            ' Natural-spline equations for interior knots, scaled by 1/6: (h(i-1)/6)u(i-1) +
            ' ((h(i-1)+h(i))/3)u(i) + (h(i)/6)u(i+1) equals the slope of segment i minus the slope
            ' of segment i-1.
            For i = 1 To cnt - 1
                a(i, i - 1) = h(i - 1) / 6.0#
                a(i, i) = (h(i) + h(i - 1)) / 3.0#
                a(i, i + 1) = h(i) / 6.0#
                b(i) = Point(i + 1).y / h(i) - (1 / h(i) + 1 / h(i - 1)) * Point(i).y + Point(i - 1).y / h(i - 1)
            Next

            ' Forward sweep of the tridiagonal (Thomas) solve. Each row is divided by its pivot,
            ' so the diagonal becomes 1 and a(i, i+1) is the only coefficient back substitution
            ' needs.
            a(1, 2) = a(1, 2) / a(1, 1)
            b(1) = b(1) / a(1, 1)

            ' Every row, the last one too, is eliminated once and divided by its pivot here, so
            ' b(cnt - 1) is already u(cnt - 1), also with a single interior knot (cnt = 2).
            For i = 2 To cnt - 1
                a(i, i) = a(i, i) - a(i - 1, i) * a(i, i - 1)
                b(i) = b(i) - b(i - 1) * a(i, i - 1)
                a(i, i + 1) = a(i, i + 1) / a(i, i)
                b(i) = b(i) / a(i, i)
            Next

            ' Natural end conditions: u(0) and u(cnt) are zero. u(cnt) is never assigned and keeps
            ' the zero left by the ReDim.
            u(0) = 0
            u(cnt - 1) = b(cnt - 1)

            ' Back substitution from the last interior knot down to knot 1.
            For i = cnt - 2 To 1 Step -1
                u(i) = b(i) - a(i, i + 1) * u(i + 1)
            Next


            ' Straight-line lengths between knots decide how many of the roughly 100 samples each
            ' segment receives.
            AllLength = 0
            For i = 0 To cnt - 1
                diffX = Math.Abs(Point(i + 1).x - Point(i).x)
                diffY = Math.Abs(Point(i + 1).y - Point(i).y)
                w(i) = Math.Sqrt((diffX ^ 2) + (diffY ^ 2))
                AllLength += w(i)
            Next

            ' w(i) becomes the segment's percentage share minus one, or minus two for the first
            ' segment, which also emits the start point. For example, lengths 1, 1, 2 give 25, 25,
            ' 50, so w = 23, 24, 49 and 1 + 23 + 24 + 49 = 97 points. A segment with w <= 1
            ' contributes only its end knot.
            For i = 0 To cnt - 1
                w(i) = Int(w(i) / AllLength * 100.0) - IIf(i = 0, 2, 1)
            Next

            ii = 0

            ' Lead-in point: the master point left out of the spline.
            If dc = -1 Then
                c(ii, 0) = y0
                c(ii, 1) = x0
                ii += 1
            End If

            c(ii, 0) = Point(0).y
            c(ii, 1) = Point(0).x
            ii += 1

            ' Each segment emits w - 1 evenly spaced flows between its knots, evaluated on the
            ' cubic, followed by its exact end knot. c has 500 rows, so both loops stop once it is
            ' full.
            For sjj = 0 To cnt - 1
                For i = 1 To w(sjj) - 1
                    diffX = Point(sjj).x + (Point(sjj + 1).x - Point(sjj).x) / w(sjj) * i
                    ' Spline value on [x(j), x(j+1)], multiplied out: u(j)(x(j+1)-x)^3/6h +
                    ' u(j+1)(x-x(j))^3/6h plus the linear interpolation term. mPQ_Plot uses the
                    ' same expression.
                    diffY = 1 / h(sjj) * (u(sjj + 1) / 6.0# * (diffX - Point(sjj).x) ^ 3 - u(sjj) / 6.0# * _
                    (diffX - Point(sjj + 1).x) ^ 3) + ((Point(sjj + 1).y - Point(sjj).y) / h(sjj) - _
                    h(sjj) / 6.0# * (u(sjj + 1) - u(sjj))) * diffX + h(sjj) / 6.0# * (u(sjj + 1) * _
                    Point(sjj).x - u(sjj) * Point(sjj + 1).x) - (Point(sjj + 1).y * Point(sjj).x - _
                    Point(sjj).y * Point(sjj + 1).x) / h(sjj)
                    c(ii, 0) = diffY
                    c(ii, 1) = diffX
                    ii += 1
                    If ii = 500 Then Exit For
                Next
                If ii = 500 Then Exit For
                c(ii, 0) = Point(sjj + 1).y
                c(ii, 1) = Point(sjj + 1).x
                ii += 1
            Next

            ' Closing point at the last knot's flow with pressure 0, drawing the drop to the axis.
            ' When c is full, the last point overwrites the one before it to free a row.
            If dc = -1 Then
                If ii = 500 Then
                    c(ii - 2, 1) = c(ii - 1, 1)
                    c(ii - 2, 0) = c(ii - 1, 0)
                    ii -= 1
                End If
                c(ii, 1) = c(ii - 1, 1)
                c(ii, 0) = 0
                ii += 1
            End If

            ' Widths and second derivatives are kept so mPQ_Plot can evaluate the same spline at
            ' any flow.
            For i = 0 To cnt - 1
                gdblCalcH(i) = h(i)
                gdblCalcU(i) = u(i)
            Next

            For i = 0 To ii - 1
                gdblCalcX(i) = c(i, 1)
                gdblCalcY(i) = c(i, 0)
            Next

            gintCalcCnt = ii

        End If
    End Sub

    ''' <summary>
    ''' Returns in sngSeiatu the pressure of the first sample whose flow reaches sngFuryo, without
    ''' interpolation. It relies on samples being in ascending flow order, and leaves sngSeiatu
    ''' unchanged when sngFuryo lies beyond the last sample.
    ''' </summary>
    Sub PQ_pointSpline(ByRef sngFuryo As Single, ByRef sngSeiatu As Single)

        Dim i As Short


        For i = 0 To gintCalcCnt - 1
            If gdblCalcX(i) >= sngFuryo Then
                sngSeiatu = CSng(gdblCalcY(i))
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Finds the crossing of the fan curve and the duct resistance curve. It returns the rounded
    ''' flow in sngFuryo and the duct pressure there in sngSeiatu. It relies on mSpline having run
    ''' on the same master arrays, because it reuses mintDC and the stored h and u.
    ''' </summary>
    Public Sub mPQ_Plot(ByRef sngMstQ() As Single, ByRef sngMstP() As Single, ByRef sngFuryo As Single, ByRef sngSeiatu As Single)
        Dim i As Short
        Dim sqi As Short
        Dim sngQ1 As Single
        Dim sngp_tmp2 As Double
        Dim cnt As Short
        Dim n As Short
        Dim x, x0, y0, qi, pi, qx, diff, buf As Double
        Dim sngDiffMax As Single
        Dim sngSeiatuQ1 As Single
        Dim strMsg As String
        Dim LWCheck As Short
        Dim strCap As String
        Dim UpDown As Short
        Dim bln As Boolean
        Dim Point(50) As Point2D
        Dim DctCalc As Short
        Dim sngY0, sngY1 As Double
        Dim sngSeiatuTmp As Single
        Dim testh(50), testu(50) As Double

        If mintPQ_CNT <> 0 Then

            qx = sngFuryo
            qi = 0
            sngp_tmp2 = 0
            DctCalc = mintDC
            cnt = mintPQ_CNT + 1 + DctCalc
            cnt = cnt - 1

            ' Same knot count and shift as in mSpline.
            cnt = mintPQ_CNT - 1 + DctCalc

            If DctCalc = -1 Then
                x0 = sngMstQ(0)
                y0 = sngMstP(0)
            End If

            For i = 0 To cnt
                Point(i).x = sngMstQ(i)
                Point(i).y = sngMstP(i)
            Next

            If DctCalc = -1 Then
                For i = 0 To cnt
                    Point(i).x = sngMstQ(i + 1)
                    Point(i).y = sngMstP(i + 1)
                Next
            End If

            For i = 0 To cnt - 1
                testh(i) = gdblCalcH(i)
                testu(i) = gdblCalcU(i)
            Next


            '曲線上の対応する風圧を求める
            LWCheck = SelectRASA

            gintDuctCalc_UpSw = 0   '排気連動、及び内容で専用モーターダクト計算
            gintDuctCalc_ColPos = -1    '変り目のX座標値

            '風量の値から風速曲線の風圧を求める
            For i = 0 To cnt

                ' Scans the knots by increasing flow. The first knot where duct pressure exceeds
                ' fan pressure sets n = i - 1, so the crossing lies between knots n and n+1, and n
                ' = -1 means the crossing is already at the first knot. sngFuryo is left at the
                ' flow of the last knot scanned.
                qx = Point(i).x
                sngFuryo = qx

                ' For PlanNo 80 and above no duct pressure is computed, so sngSeiatuTmp keeps its
                ' previous value, which starts at 0.
                If L_W.PlanNo < 80 Then
                    If mintPQDuctMode = 3 Then
                        CalcDuctPipeMulti(-1, LWCheck, sngFuryo, sngSeiatuTmp)
                    Else
                        CalcDuctPipe(-1, LWCheck, sngFuryo, sngSeiatuTmp)
                    End If
                Else
                End If

                sngSeiatuQ1 = sngSeiatuTmp

                '風量をだんだん増やしていきながら、風速曲線とダクト抵抗曲線の交点を捜す
                ' sngSeiatuTmpがダクト抵抗曲線上の風圧座標。
                'nが横棒の下の座標番号(傾き)＊1つ手前の過流数をいれて(初期セット) 
                If sngSeiatuQ1 > Point(i).y Then
                    n = i - 1
                    Exit For
                End If
            Next

            ' A scan without a crossing leaves i at cnt + 1; bln records this and n points at the
            ' last knot.
            If i > cnt Then
                bln = True
                n = cnt
            Else
                bln = False

            End If

            '風速曲線が上限以上　任意の場所で風量を決める　　　
            If DctCalc = 0 And n = -1 Then
                '1回目

                strMsg = ""
                strMsg = "能力外です。" & vbCrLf & "　品番: " & Trim(frmHinPQDuct.lblHinban.Text)
                Select Case SelectRASA
                    Case 0
                        strMsg = strMsg & " (排気)" & vbCrLf
                    Case 1
                        strMsg = strMsg & " (給気)" & vbCrLf
                End Select
                strMsg = strMsg & vbCrLf & "機種変更をお勧めします。"
                MsgBox(strMsg, MsgBoxStyle.Information, "確認")
            ElseIf DctCalc = 0 And bln Then
                ' With dc = 0 the last knot lies at pressure 0, so a duct pressure of exactly 0
                ' there means the curves meet at that knot.
                If sngSeiatuQ1 = 0# Then
                    qx = Point(cnt).x '風速曲線に一致する値となった。境界値の風量値にする
                Else
                    strCap = ""
                    strCap = "能力外です。" & vbCrLf & "　品番: " & Trim(frmHinPQDuct.lblHinban.Text)
                    Select Case SelectRASA
                        Case 0
                            strCap = strCap & " (排気)" & vbCrLf
                        Case 1
                            strCap = strCap & " (給気)" & vbCrLf
                    End Select
                    strCap = strCap & vbCrLf & "機種変更をお勧めします。"
                    MsgBox(strCap, MsgBoxStyle.Information, "確認")
                End If
            ElseIf DctCalc = -1 And bln Then
                ' PlanNo below 80 takes the last knot's flow instead of showing the out-of-range
                ' message.
                UpDown = 0
                If L_W.PlanNo < 80 Then UpDown = 1
                If UpDown = 0 Then
                    strMsg = ""
                    strMsg = "能力外です。" & vbCrLf & "　品番: " & Trim(frmHinPQDuct.lblHinban.Text)
                    Select Case SelectRASA
                        Case 0
                            strMsg = strMsg & " (排気)" & vbCrLf
                        Case 1
                            strMsg = strMsg & " (給気)" & vbCrLf
                    End Select
                    strMsg = strMsg & vbCrLf & "機種変更をお勧めします。"
                    MsgBox(strMsg, MsgBoxStyle.Information, "確認")
                Else
                    qx = Point(n).x
                    sngFuryo = qx

                End If
            Else
                ' Bisection bracket, normally knots n and n+1. With dc = -1 and n = -1 the
                ' crossing lies in the straight lead-in segment, so the bracket runs from flow 0
                ' to the first knot.
                If DctCalc = -1 And n = -1 Then
                    sngY0 = 0
                    sngY1 = Point(n + 1).x
                Else
                    sngY0 = Point(n).x
                    sngY1 = Point(n + 1).x

                End If


                '風速曲線と抵抗曲線の交点を計算
                x = 0
                sngDiffMax = 0.00001

                ' Bisection on diff = fan pressure qi minus duct pressure pi at the midpoint. A
                ' positive diff means the fan still delivers more, so the lower bound moves up; a
                ' negative diff moves the upper bound down. The loop stops when 0 <= diff <= 1e-5
                ' or when the midpoint stops changing.
                For i = 0 To 300
                    qx = sngY0 + ((sngY1 - sngY0) / 2)
                    qi = 0
                    buf = sngp_tmp2
                    buf = qx
                    sngFuryo = qx

                    If L_W.PlanNo < 80 Then
                        If mintPQDuctMode = 3 Then
                            CalcDuctPipeMulti(-1, LWCheck, sngFuryo, sngSeiatuTmp)
                        Else
                            CalcDuctPipe(-1, LWCheck, sngFuryo, sngSeiatuTmp)
                        End If
                    Else
                    End If

                    pi = sngSeiatuTmp

                    '内部算出している風速曲線の風圧を計算
                    '曲線上の対応する風圧を求める
                    If DctCalc = -1 And n = -1 Then
                        ' Straight line through master points 0 and 1, the part that stays outside
                        ' the spline.
                        qi = sngMstP(1) + (sngMstP(0) - sngMstP(1)) * (sngMstQ(1) - buf) / (sngMstQ(1) - sngMstQ(0))
                    Else

                        '風量値での曲線の値
                        qi = 1 / testh(n) * (testu(n + 1) / 6.0# * (buf - Point(n).x) ^ 3 - _
                        testu(n) / 6.0# * (buf - Point(n + 1).x) ^ 3) + ((Point(n + 1).y - _
                        Point(n).y) / testh(n) - testh(n) / 6.0# * (testu(n + 1) - _
                        testu(n))) * buf + testh(n) / 6.0# * (testu(n + 1) * _
                        Point(n).x - testu(n) * Point(n + 1).x) - (Point(n + 1).y * _
                        Point(n).x - Point(n).y * Point(n + 1).x) / testh(n)

                    End If

                    diff = qi - pi
                    If diff >= 0 And diff <= sngDiffMax Then Exit For
                    '差圧算出後、風量値を見なおし
                    If diff > 0 Then
                        sngY0 = qx
                    ElseIf diff < 0 Then
                        sngY1 = qx

                    End If
                    If x = qx Then Exit For
                    x = qx
                Next

                ' Only a loop that completes all 301 passes without Exit For leaves i at 301; the
                ' flow then falls back to the integer part of the upper bound.
                If i = 301 Then
                    MsgBox("自動算出が出来ませんでした..." & vbCr & vbCr & "手動で再設定してください。", MsgBoxStyle.Information)
                    qx = CInt(Int(sngY1))
                    sngFuryo = qx
                End If

                '送風機１台の制風量(QX)
                sqi = Int(qx)

                '端数があるか確認
                sngQ1 = qx - sqi

                '端数処理
                If sngQ1 >= 0.9999 Then
                    sqi = sqi + 1
                    '四捨五入
                    sngQ1 = 0
                ElseIf sngQ1 >= 0.5 Then
                    sngQ1 = 0.5
                Else
                    sngQ1 = 0
                End If


                '台数に応じた風量値の再設定（設定された台数での風量値を設定）
                qx = sqi + sngQ1
                sngFuryo = qx
                ' Pressure is the duct value at the last bisection midpoint and is not recomputed
                ' for the rounded flow.
                sngSeiatu = pi

                gintDuctCalc_UpSw = 0   '排気連動、及び内容で専用モーターダクト計算
                gintDuctCalc_ColPos = -1    '変り目のX座標値

            End If

        End If

    End Sub

End Module
