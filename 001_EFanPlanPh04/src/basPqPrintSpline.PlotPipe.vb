' Draws a static-pressure versus air-flow chart into a PictureBox bitmap and provides small
' air-velocity and pressure helpers. PQ_PlotPipeSpline builds a 320 by 320 logical chart: it reads
' each curve's data through GetPqPointSpline, fixes the axis scales from the first curve, draws
' ticks and grid, and calls PlotPipeSpline once per curve. It then adds either a
' pressure-shutter/component curve or a system-resistance curve, plus the legend and the operating
' point. PlotPipeSpline opens its own Graphics on the same image, so its ScaleTransform must match
' the caller's or the curves drift off the axes.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Module basPqPrintSpline

    ''' <summary>
    ''' Returns False only when no curve data is found, after writing a notice on the chart;
    ''' otherwise it returns True with the finished image on objTarget.
    ''' </summary>
    Private Function PQ_PlotPipeSpline(ByRef objTarget As PictureBox, ByRef strHinban As String _
                    , ByRef intHz As Short, ByRef sngQ0 As Single, ByRef sngP0 As Single _
                    , ByRef intMode As Short, ByRef intRASA As Short) As Boolean
        Dim objBitmap As Bitmap
        Dim objPenN As Pen
        Dim mpoGraphics As Graphics
        Dim i, intCalcTei, IntCalcSw, flg, intHCnt, xi, yi, wN As Short
        Dim xL As Integer
        Dim intNotiCnt, intOut, Hi, intHLen, wi, intMaxFusoku, intPQCnt As Short
        Dim objFont As Drawing.Font
        Dim objPen As Pen
        Dim blnResult As Boolean
        Dim sngAxX, sngAy, Pout, Pout0, xpoint, ypoint, xf, sngBaseY, Nom_Qout, Nom_Pout As Single
        Dim dblDBX(50) As Single           '送り風量
        Dim sngDBY(50) As Single           '静圧
        Dim L20out As Single
        Dim strNoti, strNoti2, strCHIKU As String
        Dim LegendYpos1, sngPitch1, LegendYpos2, sngPitch2 As Single
        Dim intr As Short
        Dim LegendYpos3, sngPitch3 As Single
        Dim x2out, y2out As Short
        Dim sngObjRatio As Single
        Dim SetSeiatu As Short

        intOut = 0
        blnResult = False

        objFont = New Drawing.Font("ＭＳ Ｐゴシック", 9.75)

        '初期設定
        xi = 280
        yi = 280
        wN = 348
        wi = 578

        intHCnt = 0
        strNoti2 = ""
        ' The full chart widens this control to 750 pixels and later maps only 578 of them to the
        ' 320-unit plot, which leaves room on the right for the legend.
        If objTarget.Name = "picPQ_1" Then
            objTarget.Width = 750
        End If

        ' The new bitmap is assigned to the control before the old image is disposed, so the
        ' control never holds a disposed image.
        objBitmap = New Bitmap(objTarget.Width, objTarget.Height)
        Dim objOldImage As Image = objTarget.Image
        objTarget.Image = objBitmap
        If objOldImage IsNot Nothing Then objOldImage.Dispose()

        mpoGraphics = Graphics.FromImage(objTarget.Image)
        With mpoGraphics

            If objTarget.Name = "picPQ_1" Then
                .FillRectangle(Brushes.White, 0, 0, objTarget.Width, objTarget.Height) '枠を白くする。
                .DrawRectangle(Pens.Black, 1, 1, objTarget.Width - 2, objTarget.Height - 2) '黒枠で囲む

                strNoti2 = GetHinban_P(strHinban) '品番セット
                strCHIKU = strNoti2 & "　静圧-風量特性曲線"

                .DrawString(strCHIKU, objFont, Brushes.Black, 10, 6)

            End If

        End With
        ' Pout and Pout0 are the logical origin offsets (50, 50): the plot area runs from x 50 to
        ' 280 and from y 270 up to 50, and data spans 220 units on each axis.
        Pout = 50 : Pout0 = 50
        Nom_Qout = 0 : Nom_Pout = 0
        SetSeiatu = 1 '1:最大静圧
        ' The first call asks for the maximum-pressure curve (index 1) and fills the data arrays
        ' plus Nom_Qout and Nom_Pout, which are used below as the axis maxima.
        Call GetPqPointSpline(SetSeiatu, intHz, intRASA, dblDBX, sngDBY, strHinban, Nom_Qout, Nom_Pout, 1)

        ' When the first curve is empty, indices 2 to 10 are tried until one yields a non-zero
        ' flow; intOut = 1 then suppresses the first legend line and its label.
        If Nom_Qout = 0 Or Nom_Pout = 0 Then
            intOut = 1
            For i = 2 To 10
                Call GetPqPointSpline(i, intHz, intRASA, dblDBX, sngDBY, strHinban, Nom_Qout, Nom_Pout, 1) '点数
                If Nom_Qout <> 0 Then Exit For
            Next i
        End If
        ' The axis maximum flow is published in a shared variable before any headroom is added.
        gsngMaxFuryoH = Nom_Qout
        If Nom_Qout = 0 Or Nom_Pout = 0 Then
            With mpoGraphics
                .DrawString("（PQﾃﾞｰﾀ未登録）", objFont, Brushes.Black, 50, 70)
            End With
            mpoGraphics.Dispose()
            objFont.Dispose()
            PQ_PlotPipeSpline = blnResult
            Exit Function
        End If

        sngAxX = 280 : sngAy = 280
        On Error Resume Next
        Dim KK8 As Integer
        KK8 = GetKikiFlg_N(strHinban)   '機器フラグ取得
        ' Bath-type devices get 100 Pa of extra headroom on the pressure axis.
        If basKikiFlg_N.IsBath_All(KK8) = 1 Then
            Nom_Pout = Nom_Pout + 100
        End If

        ' When pressure-shutter or roof-unit components exist, each axis maximum is enlarged by
        ' 20% if it is below the combined component curve's maxima, so that curve fits inside the
        ' chart.
        If Trim(gstrYuatuBuzai0) <> "" Then
            If Nom_Qout < gdblCalcXB0(gintCalcCntB_Total - 1) Then Nom_Qout = Nom_Qout * 1.2
            If Nom_Pout < gsngMaxSeiatuB_Total Then
                Nom_Pout = Nom_Pout * 1.2
            Else
            End If
        End If
        If gintRoofUnit = 1 Then    '屋上換気扇の部材がある場合
            If Nom_Qout < gdblCalcXB2(gintCalcCntB_Total - 1) Then Nom_Qout = Nom_Qout * 1.2
            If Nom_Pout < gsngMaxSeiatuB_Total Then
                Nom_Pout = Nom_Pout * 1.2
            Else
            End If
        End If

        sngBaseY = Nom_Pout
        ' Scales convert data to logical units; for example, Nom_Qout = 500 gives 0.44 units per
        ' m3/h, so 500 m3/h lands at x 50 + 220 = 270.
        sngAxX = 220 / Nom_Qout
        sngAy = 220 / Nom_Pout

        On Error GoTo 0

        With mpoGraphics
            If objTarget.Name = "picPQ_1" Then
                ' The x scale uses wi (578), not the control width, so the plot stays in the left
                ' part of the 750-pixel control; PlotPipeSpline applies the same factor.
                .ScaleTransform(wi / 320, objTarget.Height / 320)
            Else
                .ScaleTransform(objTarget.Width / 320, objTarget.Height / 320)
            End If

            objPen = New Pen(Color.Black)

            '=== グラフの枠作成
            On Error Resume Next
            ' The y axis runs from (50, 50) down to (50, 270) and the x axis from (50, 270) to
            ' (280, 270).
            .DrawLine(objPen, New Point(Pout, Pout0), New Point(Pout, (320 - Pout0)))
            .DrawLine(objPen, New Point(Pout, (320 - Pout0)), New Point(280, (320 - Pout0)))
            On Error GoTo 0

            xpoint = 40 : ypoint = 280
            strNoti = "0"
            .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
            xpoint = 16 : ypoint = 32
            strNoti = "静圧 Pa"
            .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
            xpoint = 256 : ypoint = 304
            strNoti = "風量 m3/h"
            .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)

            ' The tick step grows with the flow range; for example, a flow below 1000 gets steps
            ' of 200, so with Nom_Qout = 500 ticks fall at 200 and 400.
            If Nom_Qout < 100 Then
                intMaxFusoku = 10
            ElseIf Nom_Qout < 200 Then
                intMaxFusoku = 20
            ElseIf Nom_Qout < 400 Then
                intMaxFusoku = 100
            ElseIf Nom_Qout < 1000 Then
                intMaxFusoku = 200
            ElseIf Nom_Qout < 2000 Then
                intMaxFusoku = 250
            ElseIf Nom_Qout < 3000 Then
                intMaxFusoku = 500
            ElseIf Nom_Qout < 5000 Then
                intMaxFusoku = 1000
            ElseIf Nom_Qout < 10000 Then
                intMaxFusoku = 2000
            Else
                intMaxFusoku = 2500
            End If

            '目盛の打ち込み（ｘ軸：風量）
            objPen.DashStyle = DashStyle.Solid
            ' Tick positions are Pout + xL * sngAxX; with a scale of 0.44, 200 m3/h maps to x 138.
            For xL = intMaxFusoku To Nom_Qout Step intMaxFusoku
                .DrawLine(objPen, New Point(Pout + xL * sngAxX, 320 - Pout0 + 5), New Point(Pout + xL * sngAxX, 320 - Pout0 - 5))
                ' The label is shifted 8 units left of its tick: ((138 / 8) - 1) * 8 = 130.
                xpoint = ((Pout + xL * sngAxX) / 8 - 1) * 8
                ypoint = 280
                strNoti = Format(xL, "##0")
                .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
            Next
            'ガイド線の打ち込み（風量）
            objPenN = New Pen(Color.DarkGray)
            objPenN.DashStyle = DashStyle.Dash
            ' Dashed grey guide lines run at half the tick step, so with a step of 200 they appear
            ' every 100 m3/h.
            For xL = intMaxFusoku / 2 To Nom_Qout Step intMaxFusoku / 2
                .DrawLine(objPenN, New Point(Pout + xL * sngAxX, 320 - Pout0), New Point(Pout + xL * sngAxX, 40))
            Next

            '目盛りの打ち込み（ｙ軸：風圧）
            If Nom_Pout < 50 Then
                intMaxFusoku = 10
            ElseIf Nom_Pout < 100 Then
                intMaxFusoku = 20
            ElseIf Nom_Pout < 200 Then
                intMaxFusoku = 50
            Else
                intMaxFusoku = 100
            End If
            ' Pressure ticks use steps of 10, 20, 50 or 100 by range; with Nom_Pout = 150 the step
            ' is 50 and the 50 Pa tick sits at 320 - CShort(50 * 1.467 + 50) = 197.
            For xL = intMaxFusoku To Nom_Pout Step intMaxFusoku
                .DrawLine(objPen, New Point(Pout - 10, 320 - CShort(xL * sngAy + Pout0)), New Point(Pout, 320 - CShort(xL * sngAy + Pout0)))
                xpoint = 24
                ' Dividing by 16 and multiplying by 16 returns the same value, so the label y
                ' follows the tick position.
                ypoint = ((320 - (xL * sngAy + Pout0)) / 16 - 0) * 16
                strNoti = Format(xL, "#0")
                .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
            Next
            'ガイド線の打ち込み（風圧）
            For xf = intMaxFusoku / 2 To Nom_Pout Step intMaxFusoku / 2
                .DrawLine(objPenN, New Point(Pout, 320 - CShort(xf * sngAy + Pout0)), New Point(280, 320 - CShort(xf * sngAy + Pout0)))
            Next

            '省エネ点の描画
            If intMode >= 1 Then
                ' A vertical red line marks the flow sngQ0 across the whole plot height when
                ' intMode is 1 or more.
                objPen.Color = Color.Red
                .DrawLine(objPen, New Point(sngQ0 * sngAxX + Pout, Pout0), New Point(sngQ0 * sngAxX + Pout, 320 - Pout0))
            End If

            ' intCalcTei is passed to PlotPipeSpline's intCalcSw parameter and is set only for the
            ' curve whose index equals gintNoch when gintCalcTei is 1.
            intCalcTei = 0
            If gintCalcTei = 1 Then '計算帳票時、曲線表示の場合
                If gintNoch = 1 Then intCalcTei = 1
            End If

            flg = 3 : IntCalcSw = 0
            ' Arguments map by position: flg is the pen width, 0 is the duct mode, intCalcTei is
            ' intCalcSw, and IntCalcSw is the dash style, so the first curve is blue, solid and 3
            ' units wide.
            Call PlotPipeSpline(objTarget, Nom_Pout, Pout, Pout0, sngAxX, sngAy, dblDBX, sngDBY, flg, 0, strHinban, intRASA, sngQ0, intCalcTei, IntCalcSw)
            ' objPen is set here to match the first curve for its legend sample line.
            objPen.Width = 3 : objPen.Color = Color.Blue

            ' Legend labels come from the command buttons of one of two forms, chosen by
            ' mintPQDuctMode.
            If mintPQDuctMode = 3 Then
                intNotiCnt = AnsiLenB(DirectCast(frmHinPQDuctMulti.cmdNoti(0), ButtonBase).Text)
            Else
                intNotiCnt = AnsiLenB(DirectCast(frmHinPQDuct.cmdNoti(0), ButtonBase).Text)
            End If

            ' The first curve's legend sample sits at (280, 40) with its text at (320, 32), and it
            ' counts as the first legend row.
            If intOut = 1 Then
                If objTarget.Name = "picPQ_1" Then
                    xpoint = 320 : ypoint = 32
                End If
            Else
                If objTarget.Name = "picPQ_1" Then
                    .DrawLine(objPen, New Point(xi, Pout0 - 10), New Point(xi + 30, Pout0 - 10))
                    xpoint = 320 : ypoint = 32
                    intHCnt += 1
                End If

            End If

            If mintPQDuctMode = 3 Then
                strNoti = DirectCast(frmHinPQDuctMulti.cmdNoti(0), ButtonBase).Text
            Else
                strNoti = DirectCast(frmHinPQDuct.cmdNoti(0), ButtonBase).Text
            End If
            If intOut = 1 Then
                If objTarget.Name = "picPQ_1" Then
                    strCHIKU = "凡例"
                    .DrawString(strCHIKU, objFont, Brushes.Black, xi, 8)
                End If
            Else
                If objTarget.Name = "picPQ_1" Then
                    strCHIKU = "凡例"
                    .DrawString(strCHIKU, objFont, Brushes.Black, xi, 8)
                    .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
                End If
            End If


            '2以降の曲線
            If mintPQDuctMode = 3 Then
                ' The picture box Tag holds the number of curves to draw.
                intHLen = CShort(frmHinPQDuctMulti.picPQ.Tag)
            Else
                intHLen = CShort(frmHinPQDuct.picPQ.Tag)
            End If
            ' Every curve after the first is drawn at the first curve's scales; GetPqPointSpline
            ' overwrites the arrays and Nom_Qout and Nom_Pout for each index.
            For Hi = 2 To intHLen
                If GetPqPointSpline(Hi, intHz, intRASA, dblDBX, sngDBY, strHinban, Nom_Qout, Nom_Pout, 1) = False Then
                    intPQCnt = 0
                Else
                    intPQCnt = 1
                End If
                ' A curve is skipped when its lookup fails or both maxima come back zero.
                If Nom_Qout = 0 And Nom_Pout = 0 Then intPQCnt = 0
                If intPQCnt = 1 Then
                    intCalcTei = 0
                    If gintCalcTei = 1 Then '計算帳票時、曲線表示の場合
                        If gintNoch = Hi Then intCalcTei = 1
                    End If
                    ' Styles cycle by index: Hi Mod 3 = 2 gives green dash-dot, 0 gives chocolate
                    ' dashed, 1 gives blue solid 3 wide; the same cycle sets the legend pen
                    ' colour.
                    If (Hi Mod 3) = 2 Then
                        flg = 1 : IntCalcSw = 1 '点線
                    ElseIf (Hi Mod 3) = 0 Then
                        flg = 1 : IntCalcSw = 2 '点線
                    Else
                        flg = 3 : IntCalcSw = 0
                    End If
                    Call PlotPipeSpline(objTarget, Nom_Pout, Pout, Pout0, sngAxX, sngAy, dblDBX, sngDBY, flg, 0, strHinban, intRASA, sngQ0, intCalcTei, IntCalcSw)
                    IntCalcSw = 0
                    objPen.Width = 1
                    If (Hi Mod 3) = 2 Then
                        objPen.Color = Color.Green
                    ElseIf (Hi Mod 3) = 0 Then
                        objPen.Color = Color.Chocolate
                    Else
                        objPen.Color = Color.Blue
                    End If

                    ' Legend rows are 32 units apart (24 when there are more than 8 curves); for
                    ' example, the third row with pitch 2 is at 32 + 2 * 16 * 2 = 96.
                    If objTarget.Name = "picPQ_1" Then
                        sngPitch1 = 0
                        LegendYpos1 = 0
                        intHCnt += 1
                        If intHCnt = 1 Then
                            LegendYpos1 = 32
                        Else
                            If intHLen > 8 Then
                                sngPitch1 = 1.5
                            Else
                                sngPitch1 = 2
                            End If
                            ' From the ninth row on, entries move to a second column at x 348 with
                            ' text at 388, and their rows restart at the top.
                            If intHCnt > 8 Then
                                xi = wN
                                LegendYpos1 = 32 + sngPitch1 * 16 * (intHCnt - 8 - 1)
                            Else
                                LegendYpos1 = 32 + sngPitch1 * 16 * (intHCnt - 1)
                            End If
                        End If
                        .DrawLine(objPen, New Point(xi, LegendYpos1 + 8), New Point(xi + 30, LegendYpos1 + 8))

                        If intHCnt > 8 Then
                            xpoint = 388
                        Else
                            xpoint = 320
                        End If
                        ypoint = LegendYpos1

                    End If

                    If mintPQDuctMode = 3 Then
                        strNoti = DirectCast(frmHinPQDuctMulti.cmdNoti(Hi - 1), ButtonBase).Text
                    Else
                        strNoti = DirectCast(frmHinPQDuct.cmdNoti(Hi - 1), ButtonBase).Text
                    End If

                    If objTarget.Name = "picPQ_1" Then
                        .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
                    End If
                End If
            Next

            ' Pressure-shutter devices get the dashed component-resistance curve; all other
            ' devices get the system-resistance curve, except the excluded kinds.
            If basKikiFlg_N.IsYuuatuSangyou(KK8) >= 1 Then
                flg = 1 : IntCalcSw = 1 '点線

                Call PlotPipeSplineYuatu(objTarget, Nom_Pout, Pout, Pout0, sngAxX, sngAy, dblDBX, sngDBY, flg, 0, strHinban, intRASA, sngQ0, sngP0, intCalcTei, IntCalcSw)

                IntCalcSw = 0
                If objTarget.Name = "picPQ_1" Then
                    ' For a roof unit with an empty component name, the curve is drawn but gets no
                    ' legend entry.
                    If gintRoofUnit = 1 And Trim(gstrYuatuBuzai2) = "" Then
                    Else
                        sngPitch2 = 0
                        LegendYpos2 = 0
                        intHCnt += 1
                        If intHCnt = 1 Then
                            LegendYpos2 = 32
                        Else
                            If intHLen > 8 Then
                                sngPitch2 = 1.5
                            Else
                                sngPitch2 = 2
                            End If
                            If intHCnt > 8 Then
                                xi = wN
                                LegendYpos2 = 32 + sngPitch2 * 16 * (intHCnt - 8 - 1)
                            Else
                                LegendYpos2 = 32 + sngPitch2 * 16 * (intHCnt - 1)
                            End If
                        End If

                        objPen.Color = Color.Magenta
                        .DrawLine(objPen, New Point(xi, LegendYpos2 + 8), New Point(xi + 30, LegendYpos2 + 8))
                        If intHCnt > 8 Then
                            xpoint = 388
                        Else
                            xpoint = 320
                        End If
                        ypoint = LegendYpos2
                        ' Each of these labels takes two legend rows; the second line is drawn 12
                        ' units above the next row start, beside the sample line.
                        If gintRoofUnit = 1 Then
                            strNoti = "風圧シャッター"
                            .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
                            intHCnt += 1
                            LegendYpos2 = LegendYpos2 + sngPitch2 * 16
                            xpoint = xi + 40
                            ypoint = LegendYpos2 - 12
                            strNoti = "　　抵抗曲線"
                            .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
                        Else
                            strNoti = "部材抵抗曲線"
                            .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
                            intHCnt += 1
                            LegendYpos2 = LegendYpos2 + sngPitch2 * 16
                            xpoint = xi + 40
                            ypoint = LegendYpos2 - 12
                            strNoti = "　　(合成)"
                            .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
                        End If
                    End If
                End If
            Else
                intr = 0
                Select Case KK8
                    Case FKIKI8.HM_1, FKIKI8.HM_3 '既設、一型OHの時、部材・合成などの描画をしない。
                        intr = 1
                End Select

                ' For the excluded device kinds, no resistance curve and no legend entry are
                ' drawn.
                If intr = 1 Then
                Else
                    flg = 1 : IntCalcSw = 1 '点線

                    ' sngQ0 is passed twice, once in the common slot and once with sngP0 as the
                    ' operating point.
                    Call PlotTeikou(objTarget, Nom_Pout, Pout, Pout0, sngAxX, sngAy, dblDBX, sngDBY, flg, 0, strHinban, intRASA, sngQ0, intCalcTei, IntCalcSw, sngQ0, sngP0)

                    IntCalcSw = 0
                    If objTarget.Name = "picPQ_1" Then
                        sngPitch3 = 0
                        LegendYpos3 = 0
                        intHCnt += 1
                        If intHCnt = 1 Then
                            LegendYpos3 = 32
                        Else
                            If intHLen > 8 Then
                                sngPitch3 = 1.5
                            Else
                                sngPitch3 = 2
                            End If
                            ' Past nine legend rows, this entry is placed at the fixed ninth-row
                            ' height in the column at x 280.
                            If intHCnt > 9 Then
                                xi = yi
                                LegendYpos3 = 32 + sngPitch3 * 16 * 8
                            Else
                                LegendYpos3 = 32 + sngPitch3 * 16 * (intHCnt - 1)
                            End If

                        End If

                        objPen.Color = Color.Magenta
                        .DrawLine(objPen, New Point(xi, LegendYpos3 + 8), New Point(xi + 30, LegendYpos3 + 8))
                        xpoint = 320
                        ypoint = LegendYpos3
                        strNoti = "ｼｽﾃﾑ抵抗曲線"
                        .DrawString(strNoti, objFont, Brushes.Black, xpoint, ypoint)
                    End If
                End If
            End If

            ' A non-zero sngP0 adds a red horizontal pressure line and a red dot at (sngQ0,
            ' sngP0).
            If sngP0 <> 0 Then
                objPen.Width = 1
                objPen.Color = Color.Red
                On Error Resume Next
                .DrawLine(objPen, New Point(Pout, 320 - (sngP0 * sngAy + Pout0)), New Point(280, 320 - (sngP0 * sngAy + Pout0)))
                On Error GoTo 0

                x2out = 6 : y2out = 3
                L20out = x2out / sngAxX

                objPen.Width = 1
                objPen.Color = Color.Red
                On Error Resume Next

                ' The x and y scales differ, so the dot height is multiplied by the width/height
                ' ratio. A 6-unit width becomes 6 * wi / 320 pixels and the height 6 * (wi / H) *
                ' (H / 320) pixels, which draws a circle.
                sngObjRatio = 0
                If objTarget.Name = "picPQ_1" Then
                    sngObjRatio = wi / objTarget.Height
                Else
                    sngObjRatio = objTarget.Width / objTarget.Height
                End If

                ' Offsets of 3 and 3 * ratio centre the dot on the point.
                .FillEllipse(Brushes.Red, sngQ0 * sngAxX + Pout - y2out, 320 - (sngP0 * sngAy + Pout0) - y2out * sngObjRatio, x2out, x2out * sngObjRatio)
                On Error GoTo 0
            End If
        End With

        ' Pens and the font are disposed only on this path; the no-data exit disposes only the
        ' Graphics and the font.
        mpoGraphics.Dispose()
        objFont.Dispose()
        objPen.Dispose()
        objPenN.Dispose()

        blnResult = True
        PQ_PlotPipeSpline = blnResult

    End Function
    ''' <summary>
    ''' Draws one spline curve on objTarget's current image, using the caller's origin offsets and
    ''' scales. intDrawWidth sets the pen width and intDrawStyle picks the colour and dash (0, 1 or
    ''' 2); other values keep a solid blue pen.
    ''' </summary>
    Private Sub PlotPipeSpline(ByRef objTarget As PictureBox, ByRef sngMaxSeiatu As Single, ByRef sngBaseX As Single, ByRef sngBaseY As Single _
            , ByRef sngAx As Single, ByRef sngAy As Single, ByRef sngMstQ() As Single, ByRef sngMstP() As Single _
            , ByRef intDrawWidth As Short, ByRef intDuct As Short, ByRef strHinban As String, ByRef intRASA As Short, ByRef sngQ0 As Single _
            , ByRef intCalcSw As Short, ByRef intDrawStyle As Short)
        Dim mpoGraphics As Graphics
        Dim DCflg, yb As Short
        Dim wi As Short = 280
        Dim i, intex As Short
        Dim wN As Short = 578
        Dim xi As Short = 0
        Dim objPen, objPenN As Pen
        Dim x2 As Double
        Dim x0 As Single
        Dim intLine As Integer
        Dim OP_DE, IYSft, OP_Pout, X3out, Y3out As Single
        Dim x_pos As Single = 0
        Dim y_pos As Single = 0
        Dim sngFusokuIn As Single = 0     '吸込み風速
        Dim sngPvIn As Single = 0         '吸込み動圧

        OP_DE = sngMstQ(0)
        ' intLine is the flow limit; spline points beyond it are not drawn.
        intLine = CInt(gsngMaxFuryo)

        Select Case intDuct
            Case 0
                yb = 280
            Case 1
                yb = 100
            Case Else
                yb = 10
        End Select

        OP_Pout = (intLine - OP_DE) / (mintPQ_CNT * 2)

        x_pos = 0 : y_pos = 0
        sngFusokuIn = 0 : sngPvIn = 0

        ' The spline module is fed the flow and pressure arrays, and its results are read back
        ' from gdblCalcX, gdblCalcY and gintCalcCnt.
        Call basSpline.mSpline(sngMstQ, sngMstP)

        OP_DE = sngMstQ(0)
        x0 = OP_DE

        mpoGraphics = Graphics.FromImage(objTarget.Image)
        With mpoGraphics
            If objTarget.Name = "picPQ_1" Then
                ' The scale must equal the caller's (578 / 320 for the full chart) so the curve
                ' lines up with the axes.
                .ScaleTransform(wN / 320, objTarget.Height / 320)
            Else
                .ScaleTransform(objTarget.Width / 320, objTarget.Height / 320)
            End If

            objPen = New Pen(Color.Blue)
            objPen.Width = intDrawWidth
            Select Case intDrawStyle
                Case 0
                    objPen.DashStyle = DashStyle.Solid
                    objPen.Color = Color.Blue '初期色青,実線
                Case 1
                    objPen.DashStyle = DashStyle.DashDot
                    objPen.Color = Color.Green
                Case 2
                    objPen.DashStyle = DashStyle.Dash
                    objPen.Color = Color.Chocolate
            End Select

            '補助曲線描画用オブジェクトPen 色黒に
            objPenN = New Pen(Color.Black)
            objPenN.Width = intDrawWidth
            objPenN.Width = 2
            objPenN.DashStyle = DashStyle.Dash

            x0 = basSpline.gdblCalcX(0)
            IYSft = basSpline.gdblCalcY(0)
            x2 = 0

            ' Segments join successive spline points; the start point is taken lazily from index 0
            ' on the first pass.
            For i = 1 To basSpline.gintCalcCnt
                If x_pos = 0 Then x_pos = x0 * sngAx + sngBaseX
                If y_pos = 0 Then y_pos = 320 - (IYSft * sngAy + sngBaseY)

                x0 = basSpline.gdblCalcX(i)
                IYSft = basSpline.gdblCalcY(i)

                ' Drawing stops at the flow limit or when the flow stops increasing, since x2
                ' holds the last flow seen.
                If x0 > intLine Then Exit For
                If x0 < x2 Then Exit For
                ' Points with zero or negative pressure are not drawn but still advance x2, so
                ' later points join to the last drawn point.
                If IYSft > 0 Then
                    X3out = x0 * sngAx + sngBaseX
                    Y3out = 320 - (IYSft * sngAy + sngBaseY)
                    .DrawLine(objPen, New Point(x_pos, y_pos), New Point(X3out, Y3out))
                    x_pos = X3out : y_pos = Y3out
                    x2 = x0
                Else
                    x2 = x0
                End If
            Next i

            DCflg = 0
            intex = 0 '風量限界より延長する場合の制御 '但し、DC形に最小静圧がある場合は除く。

            ' When mintDC is -1, the curve is continued to the flow limit at the spline's value
            ' there; a product that IsDCFlg reports as non-DC then skips the straight extension
            ' below.
            If mintDC = -1 Then
                x0 = gsngMaxFuryo
                Call basSpline.PQ_pointSpline(x0, IYSft)
                X3out = x0 * sngAx + sngBaseX
                Y3out = 320 - (IYSft * sngAy + sngBaseY)

                .DrawLine(objPen, New Point(x_pos, y_pos), New Point(X3out, Y3out))
                x_pos = X3out : y_pos = Y3out

                DCflg = IsDCFlg(strHinban) '前段で１本目描画

                If DCflg = 0 Then intex = 9 'DC形以外
            End If
            ' Otherwise a straight line runs from the last point to the flow limit at pressure 0,
            ' or at gsngDC_MIN when that is positive.
            If intex = 9 Then
            Else
                'メインのP-Q曲線を風量限界値まで延長
                x0 = gsngMaxFuryo

                IYSft = 0
                If gsngDC_MIN > 0 Then IYSft = gsngDC_MIN 'DC形の製品毎の最小静圧のセット

                X3out = x0 * sngAx + sngBaseX
                Y3out = 320 - (IYSft * sngAy + sngBaseY)

                .DrawLine(objPen, New Point(x_pos, y_pos), New Point(X3out, Y3out))
            End If

            x0 = OP_DE
            IYSft = 0

            .Dispose()
            objPen.Dispose()
            objPenN.Dispose()
        End With
    End Sub

    '動圧算出
    Public Function Cal_Pv(ByRef sngFusoku As Single) As Single
        Const conDENSITY As Single = 1.2 '空気密度 kg/m3
        ' Dynamic pressure is 1.2 * v^2 / 2; for example, 5 m/s gives 15 Pa.
        Cal_Pv = conDENSITY * sngFusoku ^ 2 / 2
        Cal_Pv = CSngSafty(Cal_Pv)
    End Function

    Public Function Cal_Pv_WL(ByRef sngQ As Single,
                              ByRef sngW As Single,
                              ByRef sngL As Single) As Single

        Const sngOUTLET_POS_COFF As Single = 0.82                                                   '風速測定点の概略位置(=ﾎﾞｯｸｽ内風速×0.82)
        ' Flow in m3/h is divided by 3600 and by 82% of the W × L box area to get the velocity;
        ' for example, 360 m3/h through 0.1 × 0.5 gives about 2.44 m/s before squaring.
        Return 0.5 * sngAirDensity * (sngQ / 3600 / (sngW * sngL * sngOUTLET_POS_COFF)) ^ 2

    End Function
    '風速算出 sngFuryoはm3/sに変換する
    Public Function Cal_Fusoku(ByRef sngFuryo As Single, ByRef sngDe As Single) As Single

        If sngDe = 0 Then
            Return 0
        Else
            ' Velocity = Q / D^2 * 4 / (π * 3600); for example, 360 m3/h in a 0.1 m duct gives
            ' 36000 * 0.000353678, about 12.7 m/s. A zero diameter returns 0 instead of dividing.
            Dim dblFusoku As Double = sngFuryo / sngDe ^ 2 * 0.00035367772489588436 '4/π/3600
            Return CSngSafty(dblFusoku)
        End If

    End Function
    '抵抗係数×動圧で圧損を算出
    Public Function Cal_AtuBu(ByRef sngTeiko As Single, ByRef sngPv As Single) As Single
        '最大風速から考える場合、sngPvは最大静圧に置き換える
        Dim sngAtu As Single = sngTeiko * sngPv
        ' For example, a coefficient of 0.5 times a dynamic pressure of 15 Pa gives a 7.5 Pa loss.
        Return CSngSafty(sngAtu)
    End Function
End Module
