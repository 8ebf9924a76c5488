' Builds and uses natural cubic spline fits of fan pressure-versus-airflow data for up to five
' members, indexed 0 to 4, which share their state through the public arrays below.
' SetPQPointBuzai loads one member's airflow and pressure knots from tbl_fan_pq_M. mSplineforYuatu
' then fits that member's spline, keeps its interval widths and second derivatives, and samples
' the curve into the member's X/Y arrays. Member 0 must be sampled first, because the other
' members (member 2 only outside roof-unit mode) are sampled at member 0's X positions.
' mPQ_PlotYuatu bisects for the airflow where a given curve meets the sum of the active members
' and rounds it to a 0.5 step, and PlotPipeSplineYuatu draws the summed member curve on a
' PictureBox image.
Option Strict Off
Option Explicit On
Module basSplineYuatu
    '*** グローバル変数定義 ******************************************************************
    Public gstrYuatuBuzai0 As String '油圧部材0
    Public gstrYuatuBuzai1 As String '油圧部材1
    Public gstrYuatuBuzai2 As String '油圧部材2
    Public gstrYuatuBuzai3 As String '油圧部材3


    ''' <summary>
    ''' Knot of a PQ curve, with x as airflow and y as pressure.
    ''' </summary>
    Private Structure Point2D
        Dim x As Double
        Dim y As Double
    End Structure

    ''' <summary>
    ''' Sampled curve of member 0, filled by mSplineforYuatu with gintCalcCntB(0) valid rows. The
    ''' other members write their rows at matching indices, so the drawing code can add the Y values
    ''' of all five members at one index.
    ''' </summary>
    Public gdblCalcXB0(500) As Double '計算後のX座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcYB0(500) As Double '計算後のY座標（制限ﾃﾞｰﾀなし）
    ''' <summary>
    ''' Count of stored samples per member, index 0 to 4; mPQ_PlotYuatu treats a member as active
    ''' only when its count is above zero.
    ''' </summary>
    Public gintCalcCntB(4) As Short '配列数
    ''' <summary>
    ''' Interval widths and spline second derivatives of member 0, kept so mPQ_PlotYuatu can
    ''' evaluate the curve at any airflow; the HB and UB arrays below hold the same data for members
    ''' 1 to 4.
    ''' </summary>
    Public gdblCalcHB0(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用
    Public gdblCalcUB0(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用

    Public gdblCalcXB1(500) As Double '計算後のX座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcYB1(500) As Double '計算後のY座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcHB1(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用
    Public gdblCalcUB1(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用

    Public gdblCalcXB2(500) As Double '計算後のX座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcYB2(500) As Double '計算後のY座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcHB2(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用
    Public gdblCalcUB2(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用

    Public gdblCalcXB3(500) As Double '計算後のX座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcYB3(500) As Double '計算後のY座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcHB3(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用
    Public gdblCalcUB3(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用

    Public gdblCalcXB4(500) As Double '計算後のX座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcYB4(500) As Double '計算後のY座標（制限ﾃﾞｰﾀなし）
    Public gdblCalcHB4(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用
    Public gdblCalcUB4(500) As Double '曲線0ｽﾌﾟﾗｲﾝ計算用


    ''' <summary>
    ''' Raw airflow and pressure knots of member 0 as read by SetPQPointBuzai, where index j pairs Q
    ''' with P and gintPQ_CNTB(0) gives how many are valid; the QB/PB pairs below hold members 1 to
    ''' 4.
    ''' </summary>
    Public gsngMstQB0(50) As Single '0;部材0時の風量
    Public gsngMstPB0(50) As Single '0;部材0時の圧力
    ''' <summary>
    ''' Largest knot airflow and pressure of each member, reset to 0 and refilled by
    ''' SetPQPointBuzai; mSplineforYuatu trims members 3 and 4 against their entries here.
    ''' </summary>
    Public gsngMaxFuryoB(5) As Single '最大風量
    Public gsngMaxSeiatuB(5) As Single '最大静圧
    ''' <summary>
    ''' Knot count per member, taken from the data column of the table rows.
    ''' </summary>
    Public gintPQ_CNTB(5) As Short 'データ数
    Public gsngMstQB1(50) As Single 'データ0：部材1時の風量
    Public gsngMstPB1(50) As Single 'データ0：部材1時の圧力

    Public gsngMstQB2(50) As Single 'データ0;部材2時の風量
    Public gsngMstPB2(50) As Single 'データ0;部材2時の圧力

    Public gsngMstQB3(50) As Single 'データ0;部材3時の風量
    Public gsngMstPB3(50) As Single 'データ0;部材3時の圧力

    Public gsngMstQB4(50) As Single 'データ0;油圧部材1時の風量
    Public gsngMstPB4(50) As Single 'データ0;油圧部材1時の圧力

    Public gintYuatuBuzaiGF As Short

    ''' <summary>
    ''' Pressure of each active member at the rounded intersection airflow, written by
    ''' mPQ_PlotYuatu; entries of inactive members are left as they were.
    ''' </summary>
    Public gsngCalcP1(5) As Single '計算後の油圧の圧力（油圧すべて）

    Public gintSelectNotchY As Short '選択したノッチ（YUATU）


    ''' <summary>
    ''' Upper airflow bound of the bisection in mPQ_PlotYuatu, and the pressure above which its
    ''' first check reports no intersection.
    ''' </summary>
    Public gsngMaxFuryoB_Total As Single '最大風量（油圧すべて）
    Public gsngMaxSeiatuB_Total As Single '最大静圧（油圧すべて）

    Public gintPQ_CNTB_Total As Short 'データ数（油圧すべて）
    ''' <summary>
    ''' PlotPipeSplineYuatu uses this count minus one as the index of the last sample allowed in the
    ''' drawn X range.
    ''' </summary>
    Public gintCalcCntB_Total As Short '配列数（油圧すべて）

    ''' <summary>
    ''' When 1, member 2 is sampled on its own knots like member 0, all of its samples are kept, and
    ''' the drawing takes its X values from member 2 instead of member 0.
    ''' </summary>
    Public gintRoofUnit As Short '屋上換気扇
    ''' <summary>
    ''' Airflow and pressure limits beyond which PlotPipeSplineYuatu stops drawing.
    ''' </summary>
    Public gsngMaxFuryo12 As Single
    Public gsngMaxseiatu12 As Single
    ''' <summary>
    ''' Loads one member's knots into sngMstQ and sngMstP and records its count and maxima at index
    ''' cntH. The data column of a row gives the count N, and columns d1 to dN hold the values. A
    ''' row whose QPa column is Q fills the airflow array, and any other row fills the pressure
    ''' array. Later rows overwrite earlier ones at the same indices, and the count of the last row
    ''' read is the one kept. With no rows, only the maxima are reset to 0 and the count keeps its
    ''' old value.
    ''' </summary>
    Public Sub SetPQPointBuzai(ByRef intRASA As Short, ByRef sngMstQ() As Single, ByRef sngMstP() As Single, ByRef strHinban As String, ByRef sngMaxFuryo() As Single, ByRef sngMaxSeiatu() As Single, ByVal cntH As Short)

        Dim i As Short
        Dim intCnt As Short
        Dim intData As Short = 0
        Dim strTmp As String
        Dim state As Boolean
        Dim intCnt_Sub As Short
        Dim intRASANo As Short = 0
        Dim intAdd As Short = 0
        Dim intLoopCnt As Integer = 0

        Dim MstBuzai As String
        Dim strPN As String = ""
        Dim intPQ_CNT As Short = 0
        Dim strSAEA As String

        ' The PN filter uses the value that basSetData.GetMainPN_D returns for strHinban.
        strPN = basSetData.GetMainPN_D(strHinban)

        '処理パターン

        If SelectRASA = 0 Then
            strSAEA = "EA"
        Else
            strSAEA = "SA"
        End If

        ' The maxima start at 0 and the comparisons below are strictly greater, so a member whose
        ' values are all negative keeps a maximum of 0.
        sngMaxFuryo(cntH) = 0
        sngMaxSeiatu(cntH) = 0
        'メインのPQデータを取得する。
        gcmdMst.CommandText = "select * from tbl_fan_pq_M WHERE PN=? AND SAEA=?"
        gcmdMst.CommandText = gcmdMst.CommandText & " Order by PN"
        gcmdMst.Parameters.Clear()
        ' A null part number is sent as an empty string, so the parameter always holds a value.
        gcmdMst.Parameters.AddWithValue("@PN", If(strPN, ""))
        gcmdMst.Parameters.AddWithValue("@SAEA", strSAEA)
        gdbRDMst = gcmdMst.ExecuteReader
        If gdbRDMst.HasRows = False Then
            'PQデータなし
            If L_W.Hz = 60 Then
            End If
        Else
            'データ数をセット
            intCnt = 0
            Do While gdbRDMst.Read
                MstBuzai = gdbRDMst("data").ToString()
                intPQ_CNT = CIntSafty(MstBuzai)
                '部材0のPQデータを設定する。
                gintPQ_CNTB(cntH) = intPQ_CNT
                For i = 1 To intPQ_CNT
                    ' The QPa test sits inside the column loop, but it gives the same result for
                    ' every column of a row.
                    If Trim(gdbRDMst("QPa").ToString) = "Q" Then
                        MstBuzai = gdbRDMst("d" & i).ToString()
                        sngMstQ(i - 1) = CSngSafty(MstBuzai)
                        If sngMaxFuryo(cntH) < sngMstQ(i - 1) Then
                            sngMaxFuryo(cntH) = sngMstQ(i - 1)
                        End If
                    Else
                        MstBuzai = gdbRDMst("d" & i).ToString()
                        sngMstP(i - 1) = CSngSafty(MstBuzai)
                        If sngMaxSeiatu(cntH) < sngMstP(i - 1) Then
                            sngMaxSeiatu(cntH) = sngMstP(i - 1)
                        End If
                    End If

                Next i
                intCnt = intCnt + 1
            Loop
        End If

        ' The shared reader is closed and the parameters cleared so that gcmdMst can serve the
        ' next query.
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

    End Sub


    ''' <summary>
    ''' Fits a natural cubic spline through member cntH's knots and stores its widths, second
    ''' derivatives and sampled points in that member's module arrays. Knot airflows must strictly
    ''' increase, because each interval width is used as a divisor. Member 0, and member 2 when
    ''' gintRoofUnit is 1, is sampled at roughly 100 points spread over the intervals by chord
    ''' length. The other members are sampled at member 0's stored X values, so member 0 has to run
    ''' first.
    ''' </summary>
    Public Sub mSplineforYuatu(ByRef sngMstQ() As Single, ByRef sngMstP() As Single, ByVal cntH As Short)

        '点数Ｎ個　区間数Ｎ-1個
        '１番目の区間から順番に設定
        Dim i, j, MAX_POINT As Short
        Dim intHz As Short
        Dim intDC As Short
        Dim intData1 As Short
        Dim intCnt As Short
        Dim dblSumQ_L1 As Double '曲線長（部材0-1-2-3-4までの曲線長）
        Dim dblX As Double
        Dim dblY As Double
        Dim dblQQ0 As Double
        Dim dblPP0 As Double
        Dim point(50) As Point2D
        Dim H(50) As Double '区間の長さ
        Dim U(50, 51) As Double 'スプライン計算用
        Dim V(50) As Double 'スプライン計算用
        Dim calcU(50) As Double 'スプライン計算用
        Dim HH(50) As Double '区間ごとの分割数
        Dim dblCalcPoint(499, 1) As Double '計算後の座標（0:Y 1:X）
        Dim dblWork(50, 1) As Double
        Dim XXa As Short


        'MAX_POINT = 下限データ数 + 上限データ数
        intHz = L_W.Hz
        If intHz = 50 Then
            XXa = 0
        Else
            XXa = 21
        End If

        ' mintDC is reset to 0 here, and mPQ_PlotYuatu later reads this same value.
        mintDC = 0
        intDC = mintDC

        MAX_POINT = gintPQ_CNTB(cntH) + 1
        MAX_POINT = gintPQ_CNTB(cntH) + 1 + intDC ' ＋DC制御の場合
        ' MAX_POINT ends up as the index of the last knot. A count of 0 gives -1 and returns
        ' without a message. Counts of 1 or 2 give 0 or 1 and show the message, so at least three
        ' knots are needed.
        MAX_POINT = gintPQ_CNTB(cntH) - 1 + intDC 'DC制御の場合：-１
        If MAX_POINT < 0 Then
            Exit Sub
        ElseIf MAX_POINT < 2 Then
            MsgBox("PQｸﾞﾗﾌ描画用ﾃﾞｰﾀに問題があります。" & vbLf & "処理を中止します。", MsgBoxStyle.Information)
            Exit Sub
        End If

        If intDC = -1 Then
            dblQQ0 = sngMstQ(0)
            dblPP0 = sngMstP(0)
        End If
        For i = 0 To MAX_POINT
            point(i).x = sngMstQ(i)
            point(i).y = sngMstP(i)
        Next i
        If intDC = -1 Then
            For i = 0 To MAX_POINT
                point(i).x = sngMstQ(i + 1)
                point(i).y = sngMstP(i + 1)
            Next i
        End If

        ' 区間の長さＨを設定
        For i = 0 To MAX_POINT - 1
            ' H(i) is the airflow width of interval i; equal neighbouring airflows would make it
            ' zero, and every division by H below depends on it.
            H(i) = point(i + 1).x - point(i).x
        Next i

        ' 連立方程式の係数を設定
        For i = 1 To MAX_POINT - 1
            ' Row i of the tridiagonal system for the interior second derivatives M:
            ' H(i-1)/6*M(i-1) + (H(i-1)+H(i))/3*M(i) + H(i)/6*M(i+1) equals the change of slope at
            ' knot i. The end values M(0) and M(MAX_POINT) are 0, which is the natural-spline
            ' condition, so U(1,0) never enters the solution.
            U(i, i - 1) = H(i - 1) / 6
            U(i, i) = (H(i) + H(i - 1)) / 3
            U(i, i + 1) = H(i) / 6
            V(i) = point(i + 1).y / H(i) - (1 / H(i) + 1 / H(i - 1)) * point(i).y + point(i - 1).y / H(i - 1)
        Next i

        ' 前進消去
        U(1, 2) = U(1, 2) / U(1, 1)
        ' Row 1 is divided by its pivot first, so each later row only subtracts the previous
        ' normalised row (the Thomas algorithm for tridiagonal systems).
        V(1) = V(1) / U(1, 1)
        ' Every row, the last one too, is eliminated once and divided by its pivot here, so
        ' V(MAX_POINT - 1) is already calcU(MAX_POINT - 1), also with 3 points (MAX_POINT = 2).
        For i = 2 To MAX_POINT - 1
            U(i, i) = U(i, i) - U(i - 1, i) * U(i, i - 1)
            V(i) = V(i) - V(i - 1) * U(i, i - 1)
            U(i, i + 1) = U(i, i + 1) / U(i, i)
            V(i) = V(i) / U(i, i)
        Next i

        ' 後退代入
        calcU(0) = 0
        ' calcU(MAX_POINT) is not assigned and keeps the 0 it was created with, the natural end
        ' condition; back substitution then fills rows MAX_POINT-2 down to 1.
        calcU(MAX_POINT - 1) = V(MAX_POINT - 1)
        For i = MAX_POINT - 2 To 1 Step -1
            calcU(i) = V(i) - U(i, i + 1) * calcU(i + 1)
        Next i

        '区間ごとの分割数を曲線長から求める
        If cntH = 0 Or gintRoofUnit = 1 And cntH = 2 Then
            ' And binds tighter than Or, so this branch runs for member 0, or for member 2 when
            ' gintRoofUnit is 1. HH(i) first holds the straight-line distance between neighbouring
            ' knots in raw airflow and pressure units.
            For i = 0 To MAX_POINT - 1
                dblX = System.Math.Abs(point(i + 1).x - point(i).x)
                dblY = System.Math.Abs(point(i + 1).y - point(i).y)
                HH(i) = System.Math.Sqrt(dblX ^ 2 + dblY ^ 2)
                dblSumQ_L1 = dblSumQ_L1 + HH(i)
            Next i
            For i = 0 To MAX_POINT - 1
                ' Each interval gets its share of about 100 points by chord length, minus 2 for
                ' the first interval and 1 for each of the rest. For chords of 30 and 70 this
                ' gives HH = 28 and 69, and the loops below then emit 1 + 28 + 69 = 98 points.
                HH(i) = Int(HH(i) / dblSumQ_L1 * 100) - IIf(i = 0, 2, 1)
            Next i
        End If

        intData1 = 0
        If intDC = -1 Then
            dblCalcPoint(intData1, 0) = dblPP0
            dblCalcPoint(intData1, 1) = dblQQ0
            intData1 = intData1 + 1
        End If
        ' The first knot is stored before any sampling, so sampled rows start at index 1, which
        ' lines them up with member 0's rows from index 1 on.
        dblCalcPoint(intData1, 0) = point(0).y
        dblCalcPoint(intData1, 1) = point(0).x
        intData1 = intData1 + 1

        If cntH = 0 Or gintRoofUnit = 1 And cntH = 2 Then
            For i = 0 To MAX_POINT - 1
                For j = 1 To HH(i) - 1
                    ' Samples sit at even airflow steps of H(i)/HH(i) inside the interval. j stops
                    ' at HH(i)-1 because the right-hand knot is added exactly after the inner
                    ' loop. An HH(i) of 1 or less adds no inner samples and only the knot.
                    dblX = point(i).x + (point(i + 1).x - point(i).x) / HH(i) * j
                    ' Expanded form of the cubic on interval i with calcU as second derivatives;
                    ' at dblX = x(i) it reduces to y(i), and at x(i+1) it reduces to y(i+1).
                    dblY = 1 / H(i) * ((calcU(i + 1) / 6 * (dblX - point(i).x) ^ 3) - (calcU(i) / 6 * (dblX - point(i + 1).x) ^ 3)) + ((point(i + 1).y - point(i).y) / H(i) - H(i) / 6 * (calcU(i + 1) - calcU(i))) * dblX + H(i) / 6 * (calcU(i + 1) * point(i).x - calcU(i) * point(i + 1).x) - (point(i + 1).y * point(i).x - point(i).y * point(i + 1).x) / H(i)
                    dblCalcPoint(intData1, 0) = dblY
                    dblCalcPoint(intData1, 1) = dblX
                    intData1 = intData1 + 1
                    ' dblCalcPoint has 500 rows, so sampling stops once all of them are filled.
                    If intData1 = 500 Then
                        Exit For
                    End If
                Next j
                If intData1 = 500 Then
                    Exit For
                End If
                dblCalcPoint(intData1, 0) = point(i + 1).y
                dblCalcPoint(intData1, 1) = point(i + 1).x
                intData1 = intData1 + 1
            Next i
        Else
            '部材0の風量位置で計算する
            For i = 1 To gintCalcCntB(0) - 1
                ' Row i is evaluated at member 0's i-th X, which keeps this member's rows
                ' index-aligned with member 0.
                dblX = gdblCalcXB0(i)
                ' j ends as the index of the first knot at or beyond dblX, minus one, which is the
                ' interval that holds dblX. If no knot reaches that far, j finishes at MAX_POINT +
                ' 1, the evaluation is skipped, and the row stays 0, 0.
                For j = 0 To MAX_POINT
                    If dblX <= point(j).x Then
                        j = j - 1
                        Exit For
                    End If
                Next j
                If j <= MAX_POINT Then
                    dblY = 1 / H(j) * ((calcU(j + 1) / 6 * (dblX - point(j).x) ^ 3) - (calcU(j) / 6 * (dblX - point(j + 1).x) ^ 3)) + ((point(j + 1).y - point(j).y) / H(j) - H(j) / 6 * (calcU(j + 1) - calcU(j))) * dblX + H(j) / 6 * (calcU(j + 1) * point(j).x - calcU(j) * point(j + 1).x) - (point(j + 1).y * point(j).x - point(j).y * point(j + 1).x) / H(j)
                    dblCalcPoint(intData1, 0) = dblY
                    dblCalcPoint(intData1, 1) = dblX
                End If
                ' The row index advances even for a skipped row, so the alignment with member 0
                ' holds.
                intData1 = intData1 + 1
            Next i
        End If

        intCnt = 0
        Select Case cntH
            Case 0
                ' Only entries 0 to MAX_POINT-1 of the widths and second derivatives are copied.
                For i = 0 To MAX_POINT - 1
                    gdblCalcHB0(i) = H(i)
                    gdblCalcUB0(i) = calcU(i)
                Next i
                ' Member 0 keeps every row, and its row count becomes gintCalcCntB(0), which the
                ' other members' sampling and the drawing loop use as their length.
                For i = 0 To intData1 - 1
                    gdblCalcXB0(i) = dblCalcPoint(i, 1)
                    gdblCalcYB0(i) = dblCalcPoint(i, 0)
                    intCnt = intCnt + 1
                Next i
                gintCalcCntB(0) = intCnt
            Case 1
                For i = 0 To MAX_POINT - 1
                    gdblCalcHB1(i) = H(i)
                    gdblCalcUB1(i) = calcU(i)
                Next i
                For i = 0 To intData1 - 1
                    ' Rows beyond member 0's last X are skipped. The rest are written at index i,
                    ' not at intCnt, so indices stay aligned and intCnt counts only the kept rows;
                    ' a 0, 0 row is kept because 0 is not beyond that X.
                    If dblCalcPoint(i, 1) > gdblCalcXB0(gintCalcCntB(0) - 1) Then
                    Else
                        gdblCalcXB1(i) = dblCalcPoint(i, 1)
                        gdblCalcYB1(i) = dblCalcPoint(i, 0)
                        intCnt = intCnt + 1
                    End If
                Next i
                gintCalcCntB(1) = intCnt
            Case 2
                For i = 0 To MAX_POINT - 1
                    gdblCalcHB2(i) = H(i)
                    gdblCalcUB2(i) = calcU(i)
                Next i
                For i = 0 To intData1 - 1
                    ' In roof-unit mode member 2 was sampled on its own knots, and all of its rows
                    ' are kept.
                    If gintRoofUnit = 1 Then
                        '屋上換気扇の場合
                        gdblCalcXB2(i) = dblCalcPoint(i, 1)
                        gdblCalcYB2(i) = dblCalcPoint(i, 0)
                        intCnt = intCnt + 1
                    Else
                        If dblCalcPoint(i, 1) > gdblCalcXB0(gintCalcCntB(0) - 1) Then
                        Else
                            gdblCalcXB2(i) = dblCalcPoint(i, 1)
                            gdblCalcYB2(i) = dblCalcPoint(i, 0)
                            intCnt = intCnt + 1
                        End If
                    End If
                Next i
                gintCalcCntB(2) = intCnt
            Case 3
                For i = 0 To MAX_POINT - 1
                    gdblCalcHB3(i) = H(i)
                    gdblCalcUB3(i) = calcU(i)
                Next i
                For i = 0 To intData1 - 1
                    ' Members 3 and 4 are trimmed against their own largest knot airflow from
                    ' SetPQPointBuzai instead of member 0's last X.
                    If dblCalcPoint(i, 1) > gsngMaxFuryoB(3) Then
                    Else
                        gdblCalcXB3(i) = dblCalcPoint(i, 1)
                        gdblCalcYB3(i) = dblCalcPoint(i, 0)
                        intCnt = intCnt + 1
                    End If
                Next i
                gintCalcCntB(3) = intCnt
            Case 4
                For i = 0 To MAX_POINT - 1
                    gdblCalcHB4(i) = H(i)
                    gdblCalcUB4(i) = calcU(i)
                Next i
                For i = 0 To intData1 - 1
                    If dblCalcPoint(i, 1) > gsngMaxFuryoB(4) Then
                    Else
                        gdblCalcXB4(i) = dblCalcPoint(i, 1)
                        gdblCalcYB4(i) = dblCalcPoint(i, 0)
                        intCnt = intCnt + 1
                    End If
                Next i
                gintCalcCntB(4) = intCnt
        End Select

    End Sub

    ''' <summary>
    ''' 油圧すべての部材の合成カーブとの交点（風量・静圧）を求める
    ''' </summary>
    ''' <param name="sngMstQ">PQデータ(風量)</param>
    ''' <param name="sngMstP">PQデータ(圧力)</param>
    ''' <param name="sngFuryo">風量</param>
    ''' <param name="sngSeiatu">静圧</param>
    ''' <remarks></remarks>
    Public Sub mPQ_PlotYuatu(ByRef sngMstQ() As Single, ByRef sngMstP() As Single, ByRef sngFuryo As Single, ByRef sngSeiatu As Single)

        ' Finds the airflow where the curve through sngMstQ/sngMstP, evaluated with gdblCalcH and
        ' gdblCalcU, meets the summed pressure of the active members. It rounds that airflow to a
        ' 0.5 step and returns it together with the members' total pressure there. It returns 0
        ' and 0 when a precheck fails or when no pass meets the tolerance. With mintPQ_CNT at 0 it
        ' returns without changing the outputs.
        Dim i, j, k, MAX_POINT As Short
        Dim d As Integer
        Dim intDC As Short
        Dim intQQ As Short
        Dim sngQQ1 As Single
        Dim dblX As Double
        Dim dblY As Double
        Dim dblLX1 As Double
        Dim dblLY1 As Double
        Dim dbl_CalX As Double
        Dim dblPointY_S As Double
        Dim dblPmin As Double
        Dim dblQQ As Double
        Dim dblQmin As Double
        Dim dblQmax As Double
        Dim dblQQ0 As Double
        Dim dblPP0 As Double
        Dim blnNotSpline As Boolean
        Dim blnNotSpline1 As Boolean
        Dim SelectRASA_S As Short
        Dim sngPr As Single
        Dim point(50) As Point2D
        Dim H(50) As Double '区間の長さ
        Dim calcU(50) As Double 'スプライン計算用
        Dim H_Buzai(50) As Double '区間の長さ
        Dim Point_Calc(50) As Point2D
        Dim H_Buzai1(500) As Double '区間の長さ
        Dim V_Buzai1(500) As Double 'スプライン計算用

        If mintPQ_CNT = 0 Then
            Exit Sub
        End If

        dblX = sngFuryo
        dblLY1 = 0
        dblLX1 = 0

        intDC = mintDC
        MAX_POINT = mintPQ_CNT + 1 + intDC
        MAX_POINT = MAX_POINT - 1
        ' MAX_POINT ends up as the last knot index, shifted by intDC.
        MAX_POINT = mintPQ_CNT - 1 + intDC 'DC制御の場合：-１

        ' With intDC at -1, the first entry is kept aside as an extra low-end point, and the
        ' spline knots start from the second entry.
        If intDC = -1 Then
            dblQQ0 = sngMstQ(0)
            dblPP0 = sngMstP(0)
        End If
        For i = 0 To MAX_POINT
            point(i).x = sngMstQ(i)
            point(i).y = sngMstP(i)
        Next i
        If intDC = -1 Then
            For i = 0 To MAX_POINT
                point(i).x = sngMstQ(i + 1)
                point(i).y = sngMstP(i + 1)
            Next i
        End If

        ' 区間の長さＨを設定(元データ使用)
        For i = 0 To MAX_POINT - 1
            ' This curve's spline data comes from gdblCalcH and gdblCalcU, which must already
            ' correspond to sngMstQ and sngMstP.
            H(i) = gdblCalcH(i)
            calcU(i) = gdblCalcU(i)
        Next i

        SelectRASA_S = SelectRASA
        Dim sngA As Single = 0.00001
        ' The bisection bracket runs from this curve's first airflow up to the largest member
        ' airflow.
        dblQmin = point(0).x
        dblQmax = gsngMaxFuryoB_Total

        'Qにおける最小風量を求める。
        '赤色接線（静圧）とカーブとの交点を求める。
        For i = 0 To 300

            ' Passes 0 to 2 test fixed airflows to check that a crossing can exist; from pass 3
            ' on, dblQQ is the midpoint of the bracket.
            Select Case i
                Case 0
                    'P曲線の最大風量を設定
                    dblQQ = gsngMaxFuryoB_Total
                Case 1
                    dblQQ = point(0).x
                Case 2
                    'P曲線の最大風量を設定
                    dblQQ = point(mintPQ_CNT - 1).x
                Case Else
                    dblQQ = dblQmin + (dblQmax - dblQmin) / 2.0#
            End Select

            dblY = 0
            dbl_CalX = 0

            For k = 0 To MAX_POINT
                ' k becomes the interval that holds dblQQ. It is -1 when dblQQ is at or below the
                ' first knot, and MAX_POINT + 1 when dblQQ lies beyond the last knot.
                If dblQQ <= point(k).x Then
                    k = k - 1
                    Exit For
                End If
            Next k
            If intDC = -1 And k = -1 Then
                ' Below the first knot in DC mode, the pressure is linear between the point kept
                ' aside and the first knot; the member sum is not computed in this case, so
                ' dbl_CalX stays 0.
                dblY = point(0).y + (dblPP0 - point(0).y) * (point(0).x - dblQQ) / (point(0).x - dblQQ0)
            Else
                If k < 0 Or k > MAX_POINT Then
                    blnNotSpline = True
                Else
                    dblY = 1 / H(k) * ((calcU(k + 1) / 6 * (dblQQ - point(k).x) ^ 3) - (calcU(k) / 6 * (dblQQ - point(k + 1).x) ^ 3)) + ((point(k + 1).y - point(k).y) / H(k) - H(k) / 6 * (calcU(k + 1) - calcU(k))) * dblQQ + H(k) / 6 * (calcU(k + 1) * point(k).x - calcU(k) * point(k + 1).x) - (point(k + 1).y * point(k).x - point(k).y * point(k + 1).x) / H(k)
                    blnNotSpline = False
                End If

                '部材０～４
                For d = 0 To 4
                    ' A member takes part only when mSplineforYuatu kept at least one sample for
                    ' it.
                    If gintCalcCntB(d) > 0 Then
                        '油圧部材カーブのPQ曲線の点を取得
                        Select Case d
                            Case 0
                                ' The member's knots and spline data are copied into shared
                                ' scratch arrays, so a single formula below serves all five
                                ' members.
                                For j = 0 To gintPQ_CNTB(d) - 1
                                    Point_Calc(j).x = gsngMstQB0(j) '風量
                                    Point_Calc(j).y = gsngMstPB0(j) '圧力
                                Next j

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    H_Buzai1(j) = gdblCalcHB0(j)
                                    V_Buzai1(j) = gdblCalcUB0(j)
                                Next j

                            Case 1

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    Point_Calc(j).x = gsngMstQB1(j) '風量
                                    Point_Calc(j).y = gsngMstPB1(j) '圧力
                                Next j

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    H_Buzai1(j) = gdblCalcHB1(j)
                                    V_Buzai1(j) = gdblCalcUB1(j)
                                Next j
                            Case 2

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    Point_Calc(j).x = gsngMstQB2(j) '風量
                                    Point_Calc(j).y = gsngMstPB2(j) '圧力
                                Next j

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    H_Buzai1(j) = gdblCalcHB2(j)
                                    V_Buzai1(j) = gdblCalcUB2(j)
                                Next j
                            Case 3
                                For j = 0 To gintPQ_CNTB(d) - 1
                                    Point_Calc(j).x = gsngMstQB3(j) '風量
                                    Point_Calc(j).y = gsngMstPB3(j) '圧力
                                Next j

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    H_Buzai1(j) = gdblCalcHB3(j)
                                    V_Buzai1(j) = gdblCalcUB3(j)
                                Next j


                            Case 4

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    Point_Calc(j).x = gsngMstQB4(j) '風量
                                    Point_Calc(j).y = gsngMstPB4(j) '圧力
                                Next j

                                For j = 0 To gintPQ_CNTB(d) - 1
                                    H_Buzai1(j) = gdblCalcHB4(j)
                                    V_Buzai1(j) = gdblCalcUB4(j)
                                Next j
                        End Select

                        For k = 0 To gintPQ_CNTB(d)
                            If dblQQ <= Point_Calc(k).x Then
                                k = k - 1
                                Exit For
                            End If
                        Next k

                        If k < 0 Or k > gintPQ_CNTB(d) Then
                            blnNotSpline1 = True
                        Else
                            ' dbl_CalX accumulates the members' pressures at dblQQ. blnNotSpline1
                            ' is overwritten for each active member, so after the loop it reflects
                            ' the last member evaluated.
                            dbl_CalX = dbl_CalX + 1 / H_Buzai1(k) * ((V_Buzai1(k + 1) / 6 * (dblQQ - Point_Calc(k).x) ^ 3) - (V_Buzai1(k) / 6 * (dblQQ - Point_Calc(k + 1).x) ^ 3)) + ((Point_Calc(k + 1).y - Point_Calc(k).y) / H_Buzai1(k) - H_Buzai1(k) / 6 * (V_Buzai1(k + 1) - V_Buzai1(k))) * dblQQ + H_Buzai1(k) / 6 * (V_Buzai1(k + 1) * Point_Calc(k).x - V_Buzai1(k) * Point_Calc(k + 1).x) - (Point_Calc(k + 1).y * Point_Calc(k).x - Point_Calc(k).y * Point_Calc(k + 1).x) / H_Buzai1(k)
                            blnNotSpline1 = False
                        End If
                    End If

                Next d
            End If

            Select Case i
                Case 0
                    ' Pass 0, at the largest member airflow: no result if this curve cannot be
                    ' evaluated there while that airflow is below its last knot, or if its
                    ' pressure there exceeds the largest total member pressure.
                    If blnNotSpline And dblQQ < point(mintPQ_CNT - 1).x Then
                        sngFuryo = 0
                        sngSeiatu = 0
                        Exit Sub
                    End If
                    'すべての部材計でのMAX静圧
                    If gsngMaxSeiatuB_Total < dblY Then
                        sngFuryo = 0
                        sngSeiatu = 0
                        Exit Sub
                    End If
                Case 1
                    ' Pass 1, at this curve's first airflow: the curve must not lie below the
                    ' member sum there.
                    If point(0).y < dbl_CalX Then
                        sngFuryo = 0
                        sngSeiatu = 0
                        Exit Sub
                    End If
                Case 2
                    ' Pass 2, at this curve's last knot: the curve must not lie above the member
                    ' sum, so the difference changes sign across the bracket as bisection needs.
                    If point(mintPQ_CNT - 1).y > dbl_CalX Then
                        sngFuryo = 0
                        sngSeiatu = 0
                        Exit Sub
                    End If
                Case Else
                    If blnNotSpline1 = False Then
                        dblPointY_S = dbl_CalX
                        ' dblPmin is this curve's pressure minus the member sum, and a gap from 0
                        ' to 0.00001 counts as the intersection.
                        dblPmin = dblY - dblPointY_S

                        If dblPmin >= 0 And dblPmin <= 0.00001 Then
                            GoTo dd
                        End If

                        ' While the curve is still above the sum, the crossing lies at a higher
                        ' airflow, so the lower bound moves up; below the sum, the upper bound
                        ' moves down. For example, a bracket of 10 to 30 with the curve 3 above
                        ' the sum at 20 becomes 20 to 30.
                        If dblPmin > 0 Then
                            dblQmin = dblQQ
                        ElseIf dblPmin < 0 Then
                            dblQmax = dblQQ
                        End If
                    Else
                        ' When the member evaluation fails, the midpoint is treated as too high.
                        dblQmax = dblQQ
                    End If
            End Select

        Next i


dd:
        ' Running out of the loop leaves i at 301, which means no pass met the tolerance.
        If i = 301 Then
            '交点が出ない
            sngFuryo = 0
            sngSeiatu = 0
            Exit Sub
        End If

        '風量を0.5単位に丸める
        intQQ = Int(dblQQ)
        sngQQ1 = dblQQ - intQQ
        If sngQQ1 >= 0.9999 Then
            intQQ = intQQ + 1
            sngQQ1 = 0
        ElseIf sngQQ1 >= 0.5 Then
            sngQQ1 = 0.5
        Else
            sngQQ1 = 0
        End If
        dblX = intQQ + sngQQ1
        dblQQ = dblX

        sngPr = 0
        dbl_CalX = 0

        '部材０～４
        For d = 0 To 4


            ' Each active member's pressure is recomputed at the rounded airflow, stored in
            ' gsngCalcP1(d), and added into the returned total.
            If gintCalcCntB(d) > 0 Then
                '油圧部材カーブのPQ曲線の点を取得
                Select Case d
                    Case 0
                        For j = 0 To gintPQ_CNTB(d) - 1
                            Point_Calc(j).x = gsngMstQB0(j) '風量
                            Point_Calc(j).y = gsngMstPB0(j) '圧力
                        Next j

                        For j = 0 To gintPQ_CNTB(d) - 1
                            H_Buzai1(j) = gdblCalcHB0(j)
                            V_Buzai1(j) = gdblCalcUB0(j)
                        Next j
                    Case 1

                        For j = 0 To gintPQ_CNTB(d) - 1
                            Point_Calc(j).x = gsngMstQB1(j) '風量
                            Point_Calc(j).y = gsngMstPB1(j) '圧力
                        Next j

                        For j = 0 To gintPQ_CNTB(d) - 1
                            H_Buzai1(j) = gdblCalcHB1(j)
                            V_Buzai1(j) = gdblCalcUB1(j)
                        Next j
                    Case 2

                        For j = 0 To gintPQ_CNTB(d) - 1
                            Point_Calc(j).x = gsngMstQB2(j) '風量
                            Point_Calc(j).y = gsngMstPB2(j) '圧力
                        Next j

                        For j = 0 To gintPQ_CNTB(d) - 1
                            H_Buzai1(j) = gdblCalcHB2(j)
                            V_Buzai1(j) = gdblCalcUB2(j)
                        Next j
                    Case 3

                        For j = 0 To gintPQ_CNTB(d) - 1
                            Point_Calc(j).x = gsngMstQB3(j) '風量
                            Point_Calc(j).y = gsngMstPB3(j) '圧力
                        Next j

                        For j = 0 To gintPQ_CNTB(d) - 1
                            H_Buzai1(j) = gdblCalcHB3(j)
                            V_Buzai1(j) = gdblCalcUB3(j)
                        Next j

                    Case 4

                        For j = 0 To gintPQ_CNTB(d) - 1
                            Point_Calc(j).x = gsngMstQB4(j) '風量
                            Point_Calc(j).y = gsngMstPB4(j) '圧力
                        Next j

                        For j = 0 To gintPQ_CNTB(d) - 1
                            H_Buzai1(j) = gdblCalcHB4(j)
                            V_Buzai1(j) = gdblCalcUB4(j)
                        Next j
                End Select

                ' Here only intervals 0 to gintPQ_CNTB(d)-2 are evaluated, so an airflow at or
                ' below the member's first knot, or beyond its last knot, contributes 0.
                For k = 0 To gintPQ_CNTB(d) - 1
                    If dblQQ <= Point_Calc(k).x Then
                        k = k - 1
                        Exit For
                    End If
                Next k

                If k >= 0 And k < gintPQ_CNTB(d) - 1 Then
                    sngPr = 1 / H_Buzai1(k) * ((V_Buzai1(k + 1) / 6 * (dblQQ - Point_Calc(k).x) ^ 3) - (V_Buzai1(k) / 6 * (dblQQ - Point_Calc(k + 1).x) ^ 3)) + ((Point_Calc(k + 1).y - Point_Calc(k).y) / H_Buzai1(k) - H_Buzai1(k) / 6 * (V_Buzai1(k + 1) - V_Buzai1(k))) * dblQQ + H_Buzai1(k) / 6 * (V_Buzai1(k + 1) * Point_Calc(k).x - V_Buzai1(k) * Point_Calc(k + 1).x) - (Point_Calc(k + 1).y * Point_Calc(k).x - Point_Calc(k).y * Point_Calc(k + 1).x) / H_Buzai1(k)
                Else
                    sngPr = 0
                End If
                gsngCalcP1(d) = sngPr
                dbl_CalX = dbl_CalX + sngPr
            End If
        Next d


        ' The returned airflow is the rounded value, and the returned pressure is the member sum
        ' at that airflow, not the value this curve gives there.
        sngFuryo = dblX
        sngSeiatu = dbl_CalX

    End Sub

    ''' <summary>
    ''' PQ曲線のポイントセット(Spline)
    ''' </summary>
    ''' <param name="sngMstQ">PQデータ(風量)</param>
    ''' <param name="sngMstP">PQデータ(圧力)</param>
    ''' <remarks></remarks>
    Public Sub PlotPipeSplineYuatu(ByRef objTarget As System.Windows.Forms.PictureBox, _
                             ByRef sngMaxSeiatu As Single, _
                             ByRef sngBaseX As Single, ByRef sngBaseY As Single, _
                             ByRef sngAx As Single, ByRef sngAy As Single, _
                             ByRef sngMstQ() As Single, ByRef sngMstP() As Single, _
                             ByRef intDrawWidth As Short, ByRef intDuct As Short, _
                             ByRef strHinban As String, ByRef intRASA As Short, _
                             ByRef sngQ0 As Single, ByRef sngP0 As Single, _
                             ByRef intCalcSw As Short, _
                             ByRef intDrawStyle As Short)

        ' Draws the summed pressure of members 0 to 4 against airflow as a polyline on objTarget's
        ' image, in a 320 by 320 logical space. sngAx and sngAy scale airflow and pressure, and
        ' sngBaseX and sngBaseY offset them. The points come from the sampled arrays built by
        ' mSplineforYuatu, or from gdblCalcZY when member 4 is in use.
        Dim myGraphics As System.Drawing.Graphics
        Dim objPen As System.Drawing.Pen
        Dim objPenPoint As System.Drawing.Pen
        Dim x2, y2 As Single
        Dim intMaxSEIATU As Short = 280
        Dim j As Short
        Dim iCntBuzai As Short
        Dim intDrawAreaWidth As Short = 578
        Dim iCnt As Short
        iCnt = 0
        Dim intCntMax As Short
        Dim intMaxDuct As Short
        Dim sngAdd As Single
        Dim sngXMax As Single
        Dim sngYMax As Single
        Dim sngXStep As Single = 0
        Dim sngYStep As Single = 0
        Dim sngQ1 As Single
        sngQ1 = 0
        Dim sngQ2 As Single = 0
        Dim sngP1 As Single
        Dim intQBaseMax As Integer

        sngP1 = sngMstQ(0)
        intQBaseMax = CInt(gsngMaxFuryo)

        If intDuct = 0 Then
            intMaxDuct = 280
        ElseIf intDuct = 1 Then
            intMaxDuct = 100
        Else
            intMaxDuct = 10
        End If

        sngAdd = (intQBaseMax - sngP1) / (mintPQ_CNT * 2)
        ' Base X座標に値を代入
        sngXStep = 0
        sngYStep = 0
        sngQ1 = 0
        sngQ2 = 0
        ' mSpline runs on sngMstQ and sngMstP before drawing; the polyline below reads only the
        ' module's member arrays and gdblCalcZY.
        Call mSpline(sngMstQ, sngMstP)
        sngP1 = sngMstQ(0)

        sngXMax = sngP1

        ' Drawing goes into the PictureBox's backing image. ScaleTransform maps 320 logical units
        ' onto the control, and picPQ_1 uses a fixed width of 578 instead of its own width.
        myGraphics = System.Drawing.Graphics.FromImage(objTarget.Image)
        If objTarget.Name = "picPQ_1" Then
            myGraphics.ScaleTransform(intDrawAreaWidth / 320, objTarget.Height / 320)
        Else
            myGraphics.ScaleTransform(objTarget.Width / 320, objTarget.Height / 320)
        End If

        objPen = New System.Drawing.Pen(System.Drawing.Color.Blue)
        objPen.Width = intDrawWidth


        ' Style 0 is blue solid, 1 is magenta dash-dot and 2 is magenta dash; any other value
        ' keeps the blue pen made above. The width is set again after the switch because a
        ' replaced pen starts at the default width.
        Select Case intDrawStyle
            Case 0
                '実線
                objPen.Dispose()
                objPen = New System.Drawing.Pen(System.Drawing.Color.Blue)
                objPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            Case 1
                '一点鎖線
                objPen.Dispose()
                objPen = New System.Drawing.Pen(System.Drawing.Color.Magenta)
                objPen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
            Case 2
                '破線
                objPen.Dispose()
                objPen = New System.Drawing.Pen(System.Drawing.Color.Magenta)
                objPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        End Select
        objPen.Width = intDrawWidth

        objPenPoint = New System.Drawing.Pen(System.Drawing.Color.Black)
        objPenPoint.Width = intDrawWidth
        objPenPoint.Width = 2

        objPenPoint.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash


        ' The polyline starts at the first sample of member 0, or of member 2 in roof-unit mode,
        ' using that member's own first Y rather than the sum.
        sngXMax = gdblCalcXB0(0)
        sngYMax = gdblCalcYB0(0)
        If gintRoofUnit = 1 Then
            sngXMax = gdblCalcXB2(0)
            sngYMax = gdblCalcYB2(0)
        End If

        Dim intZGF As Short = 0
        j = 0
        ' When member 4's first sample has a positive pressure, member 0's X values are copied
        ' into gdblCalcZX and CalcTeikouGF is called, and the drawn Y values are then taken from
        ' gdblCalcZY instead of the member sum.
        If gdblCalcYB4(0) > 0 Then

            For j = 0 To gintCalcCntB(0) - 1
                gdblCalcZX(j) = gdblCalcXB0(j)
            Next
            Call CalcTeikouGF(sngQ0, sngP0, gdblCalcZX, gdblCalcZY, sngMaxSeiatu)
            intZGF = 1

        End If

        Dim dblXYmax As Double = 0

        intCntMax = gintCalcCntB(0)
        If gintRoofUnit = 1 Then
            intCntMax = gintCalcCntB(2)
        End If
        ' Points are walked by index from 1, which relies on the members' rows being
        ' index-aligned.
        For iCntBuzai = 1 To intCntMax - 1
            ' The start point is converted to screen coordinates on the first pass, while the step
            ' values are still 0.
            If sngXStep = 0 Then
                sngXStep = sngXMax * sngAx + sngBaseX
            End If
            If sngYStep = 0 Then
                ' Screen y grows downward, so pressure is flipped as y = 320 - (P*Ay + BaseY); for
                ' P = 100, Ay = 1.5 and BaseY = 20, the point lands at 320 - 170 = 150.
                sngYStep = 320 - (sngYMax * sngAy + sngBaseY)
            End If

            If gintRoofUnit = 1 Then
                sngXMax = gdblCalcXB2(iCntBuzai)
            Else
                sngXMax = gdblCalcXB0(iCntBuzai)
            End If

            ' The drawn pressure at this airflow is the sum of the five members' rows at the same
            ' index, and unfilled rows add 0.
            sngYMax = gdblCalcYB0(iCntBuzai) + gdblCalcYB1(iCntBuzai) + gdblCalcYB2(iCntBuzai) + gdblCalcYB3(iCntBuzai) + gdblCalcYB4(iCntBuzai)

            If intZGF = 1 Then
                sngYMax = gdblCalcZY(iCntBuzai)
            End If

            '最終ポイントまで
            If sngXMax > gsngMaxFuryo12 Then
                Exit For
            End If
            If gintRoofUnit = 1 Then
                '屋上換気扇の場合
                If sngXMax > gdblCalcXB2(gintCalcCntB_Total - 1) Then
                    Exit For
                End If
                If sngXMax > gsngMaxFuryo12 Then
                    Exit For
                End If
            Else
                If sngXMax > gdblCalcXB0(gintCalcCntB_Total - 1) Then
                    Exit For
                End If
            End If
            If sngXMax < dblXYmax Then
                Exit For
            End If
            If sngYMax > gsngMaxseiatu12 Then
                Exit For
            End If
            ' Points with a pressure of 0 or below are not drawn but still advance the airflow
            ' guard, and the next drawn segment starts from the last drawn point.
            If sngYMax > 0 Then
                x2 = (sngXMax * sngAx) + sngBaseX
                y2 = 320 - ((sngYMax * sngAy) + sngBaseY)
                ' With Option Strict Off, the Single coordinates are converted to whole logical
                ' units for System.Drawing.Point.
                myGraphics.DrawLine(objPen, New System.Drawing.Point(sngXStep, sngYStep), New System.Drawing.Point(x2, y2))
                sngXStep = x2
                sngYStep = y2
                dblXYmax = sngXMax
            Else
                dblXYmax = sngXMax
            End If

        Next


        ' The Graphics and both pens are disposed, and the image keeps what was drawn.
        myGraphics.Dispose()
        objPen.Dispose()
        objPenPoint.Dispose()
    End Sub

End Module
