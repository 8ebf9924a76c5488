' Computes and draws a resistance curve of pressure against flow, and also holds a size
' calculation and a product flag lookup. CalcTeikouGF fills a Y array from a flow array by scaling
' the reference point (sngQ0, sngP0) through Cal_Fusoku, Cal_Pv and Cal_AtuBu. PlotTeikou then
' reads the module arrays gdblCalcZX and gdblCalcZY and draws them as joined line segments on a
' picture box image, so those arrays must be filled before it runs. Cal_De3 turns two sizes into
' one rounded-up size, and IsDCFlg reads a flag from the master database through the shared
' command and reader.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports C1.Win.C1FlexGrid

Partial Module basPqPrintSpline

    ''' <summary>
    ''' Members are numbered from 0 in declaration order, so bQ0 is 0 and bHinban is 6; inserting or
    ''' reordering members shifts every later value.
    ''' </summary>
    Public Enum BuzaiCode
        bQ0
        bDsize
        bQs
        bPv
        bMas0
        bPr
        bHinban
    End Enum

    Public Enum DuctCode
        dDlen
        dMas
        dMas0
        dDpos
        dPr
        dHinban
        dMasSyu
    End Enum

    ''' <summary>
    ''' Values run from 0 for mcintDuctKisyuIdx_Floor to 12 for mcintDuctKisyuIdx_PlanNo.
    ''' </summary>
    Public Enum DuctKisyuTextMatrixIndex
        mcintDuctKisyuIdx_Floor
        mcintDuctKisyuIdx_ProductNo
        mcintDuctKisyuIdx_A1
        mcintDuctKisyuIdx_A2
        mcintDuctKisyuIdx_RAQ1
        mcintDuctKisyuIdx_RAP1
        mcintDuctKisyuIdx_SAQ1
        mcintDuctKisyuIdx_SAP1
        mcintDuctKisyuIdx_SA
        mcintDuctKisyuIdx_effectk
        mcintDuctKisyuIdx_GroupNo
        mcintDuctKisyuIdx_NotiType
        mcintDuctKisyuIdx_PlanNo
    End Enum

    ''' <summary>
    ''' key is 0 and Data is 10.
    ''' </summary>
    Public Enum PQCode

        key
        Hinban
        Filter1
        Filter2
        EA
        Noti
        Gril
        Hz
        QPA
        DCnt
        Data
    End Enum

    '20160617 ADD START 攪拌翼配管計画
    Public Sub PlotTeikou(ByRef objTarget As PictureBox, _
                          ByRef sngMaxSeiatu As Single, _
                          ByRef sngBaseX As Single, ByRef sngBaseY As Single, _
                          ByRef sngAx As Single, ByRef sngAy As Single, _
                          ByRef sngMstQ() As Single, ByRef sngMstP() As Single, _
                          ByRef intDrawWidth As Short, _
                          ByRef intDuct As Short, _
                          ByRef strHinban As String, _
                          ByRef intRASA As Short, _
                          ByRef sngQ0 As Single, _
                          ByRef intCalcSw As Short, _
                          ByRef intDrawStyle As Short, _
                          ByRef sngCalcQ As Single, ByRef sngCalcP As Single)

        ' Points are mapped into a 320 by 320 logical space that is scaled to the picture, and
        ' only table indices 0 to 49 are drawn.
        Dim grs As Graphics
        Dim intDuctSize As Short
        Dim intTeikouMaxSeiatu As Short = 280   ''ギリ
        Dim intI As Short
        Dim intTeikouMinSeiatu As Short = 0     ''ギリ
        Dim intPicWidth As Short = 578
        Dim pPen As Pen     ''線の定数
        Dim pBasePen As Pen ''ギリ定数
        Dim dblPreviousQ As Double
        Dim sngQ As Single    '流量(m3/min)
        Dim intMaxFuryo As Integer
        Dim sngCalcStart As Single
        Dim sngPY As Single
        Dim sngCalcStep As Single
        Dim sngCpx As Single
        Dim sngBpx As Single = 0
        Dim sngMaxQ As Single = 0
        Dim sngCpy As Single
        Dim sngBpy As Single = 0
        Dim sngMinQ As Single = 0
        Dim intTeikouMaxKoujou As Short         '上限

        Dim p1 As Point '開始点
        Dim p2 As Point '終点

        sngCalcStart = sngMstQ(0)
        intMaxFuryo = CInt(gsngMaxFuryo)

        If intDuct = 0 Then
            intDuctSize = 280
        ElseIf intDuct = 1 Then
            intDuctSize = 100
        Else
            intDuctSize = 10
        End If

        ''計算ピッチ
        sngCalcStep = (intMaxFuryo - sngCalcStart) / (mintPQ_CNT * 2)

        sngBpx = 0
        sngBpy = 0

        sngMaxQ = 0
        sngMinQ = 0

        sngCalcStart = sngMstQ(0)

        sngQ = sngCalcStart

        grs = Drawing.Graphics.FromImage(objTarget.Image)
        ' picPQ_1 is scaled by a fixed width of 578 rather than its own width, so its 320 logical
        ' units always span 578 pixels across.
        If objTarget.Name = "picPQ_1" Then
            grs.ScaleTransform(intPicWidth / 320, objTarget.Height / 320)
        Else
            grs.ScaleTransform(objTarget.Width / 320, objTarget.Height / 320)
        End If

        ''計算点の格納渦流量計用の線
        pPen = New Drawing.Pen(Color.Blue)

        pPen.Width = intDrawWidth

        ' Any other style leaves the solid blue pen set up by the constructor.
        Select Case intDrawStyle
            Case 0
                pPen.DashStyle = Drawing.Drawing2D.DashStyle.Solid
                pPen.Color = Color.Blue
            Case 1
                pPen.DashStyle = Drawing.Drawing2D.DashStyle.DashDot
                pPen.Color = Color.Magenta

            Case 2
                pPen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                pPen.Color = Color.Magenta
        End Select

        pBasePen = New Drawing.Pen(Color.Black)

        pBasePen.Width = intDrawWidth
        pBasePen.Width = 2.0           ''２本目以降は、、普通の太さ
        pBasePen.DashStyle = Drawing.Drawing2D.DashStyle.Dash

        ''先頭Ｑから求める
        sngQ = gdblCalcZX(0)
        ' Index 0 gives the first point, and every later segment starts from the last drawn point.
        sngPY = gdblCalcZY(0)

        dblPreviousQ = 0
        For intI = 1 To 49
            If sngBpx = 0 Then
                sngBpx = sngQ * sngAx + sngBaseX
            End If
            If sngBpy = 0 Then
                ' Y is flipped because image Y grows downward: with sngAy=1, sngBaseY=20 and
                ' P=100, the point lands at 320-120=200.
                sngBpy = (320 - (sngPY * sngAy + sngBaseY))
            End If
            ' When the calculated flow lies strictly between the last flow and the next table
            ' flow, the calculated point is drawn and intI steps back so the same index is handled
            ' next pass; dblPreviousQ then equals sngCalcQ, so the point is inserted at most once.
            If sngCalcQ > dblPreviousQ And sngCalcQ < gdblCalcZX(intI) Then
                sngQ = sngCalcQ
                sngPY = sngCalcP
                intI = intI - 1
            Else
                sngQ = gdblCalcZX(intI)
                sngPY = gdblCalcZY(intI)
            End If
            Debug.Print("Q=" & sngQ & " P=" & sngPY)

            ' The first drop in flow ends the curve.
            If sngQ < dblPreviousQ Then
                Exit For
            End If

            ' Points with zero or negative pressure are not drawn, but dblPreviousQ still
            ' advances, so the next segment joins the last drawn point.
            If sngPY > 0 Then
                sngCpx = sngQ * sngAx + sngBaseX
                sngCpy = (320 - (sngPY * sngAy + sngBaseY))
                p1 = New Point(sngBpx, sngBpy)
                p2 = New Point(sngCpx, sngCpy)
                grs.DrawLine(pPen, p1, p2)
                sngBpx = sngCpx : sngBpy = sngCpy
                dblPreviousQ = sngQ
            Else
                dblPreviousQ = sngQ
            End If
        Next

        grs.Dispose()
        pPen.Dispose()
        pBasePen.Dispose()

    End Sub


    Public Sub CalcTeikouGF(sngQ0 As Single, sngP0 As Single, _
                            ByRef gdblCalcZX() As Double, ByRef gdblCalcZY() As Double, _
                            sngMaxSeiatu As Single)

        ' sngUpP0 is sngP0 divided by the Cal_Pv result at sngQ0, and each table flow's Cal_Pv
        ' result is combined with it by Cal_AtuBu; both arrays need at least 501 elements.
        Dim iLop As Short
        Dim dblPreviousQ As Double
        Dim sngK As Single
        Dim sngV As Single    '風速
        Dim sngQS As Single
        Dim sngP As Single    '差圧
        Dim sngMas0 As Single
        Dim sngPR As Single

        Dim sngUpP0 As Single

        sngK = 1

        sngP = Cal_Fusoku(sngQ0, sngK)

        ''ファンの算出
        sngV = Cal_Pv(sngP)

        sngUpP0 = sngP0 / sngV

        sngQS = gdblCalcZX(0)
        sngPR = 0
        dblPreviousQ = 0
        ' All Y values from 0 to 500 are cleared first, so index 0 and every entry after a stop
        ' stay 0.
        For iLop = 0 To 500
            gdblCalcZY(iLop) = 0
        Next

        For iLop = 1 To 500

            sngQS = gdblCalcZX(iLop)
            sngPR = gdblCalcZY(iLop)

            If sngQS < dblPreviousQ Then
                Exit For
            End If
            sngP = Cal_Fusoku(sngQS, sngK)

            sngV = Cal_Pv(sngP)

            sngMas0 = Cal_AtuBu(sngUpP0, sngV)

            ' A value above sngMaxSeiatu is stored as 0 and ends the loop, and PlotTeikou then
            ' skips it as a non-positive pressure.
            If sngMas0 > sngMaxSeiatu Then
                gdblCalcZY(iLop) = 0
                Exit For
            End If
            gdblCalcZY(iLop) = sngMas0

            dblPreviousQ = sngQS
        Next
    End Sub

    Public Function Cal_De3(ByRef sun2 As Short, ByRef sun3 As Short) As Short

        ' Both inputs are divided by 1000, put through 1.3*((a*b)^5/(a+b)^2)^(1/8), multiplied
        ' back by 1000 and rounded up.
        Dim jp0 As Double = sun2 / 1000
        Dim jp11 As Double
        Dim jp12 As Double
        Dim jp1 As Double = sun3 / 1000
        Dim wdp2 As Double

        jp11 = (jp0 * jp1) ^ 5
        jp12 = (jp0 + jp1) ^ 2

        ' A zero in either input makes jp11 zero, so 0 is returned.
        If jp11 = 0 Or jp12 = 0 Then
            Return 0
        End If

        wdp2 = 1.3 * (jp11 / jp12) ^ (1 / 8)
        ' Example: 1000 and 1000 give 1.3*(1/4)^(1/8)=1.09317, then 1093.17, which has a fraction
        ' and so becomes 1094.
        If wdp2 * 1000 - Int(wdp2 * 1000) > 0 Then
            wdp2 = Int(wdp2 * 1000) + 1
        Else
            wdp2 = Int(wdp2 * 1000)
        End If

        Return CIntSafty(wdp2)
    End Function
    Public Function IsDCFlg(strHinban As String) As Short

        ' Looks up the row for the part number returned by GetMainPN and turns its dc column into
        ' 1 or 0.
        Dim strMainPN As String
        Dim intRet As Short
        Dim intDC As Short

        strMainPN = GetMainPN(strHinban)

        intRet = 0
        intDC = 0
        With gcmdMst

            ' Single quotes are doubled so that a quote in the part number stays inside the SQL
            ' string literal.
            .CommandText = "select * from tbl_Hontai WHERE MainPN='" & Replace(strMainPN, "'", "''") & "'"
            gdbRDMst = .ExecuteReader
            If gdbRDMst.HasRows Then
                ' Only the first row is read, since Exit Do leaves after it.
                Do While gdbRDMst.Read
                    intDC = CIntSafty(gdbRDMst.Item("dc").ToString)
                    ' dc values 1 and -1 both give 1, and every other value gives 0; when there
                    ' are no rows the result stays 0.
                    Select Case intDC

                        Case 1 '20140528 dcフラグ処理追加
                            intDC = 1
                        Case -1
                            intDC = 1
                        Case 0
                            intDC = 0
                        Case Else

                            intDC = 0
                    End Select
                    Exit Do
                Loop
            End If
        End With
        ' The shared reader is closed whether or not a row was found, before the function returns.
        gdbRDMst.Close()

        intRet = intDC

        Return intRet

    End Function
End Module

''' <summary>
''' Holds two integer coordinates, a type string and a mouse pointer value as public fields, with no
''' behaviour of its own.
''' </summary>
Friend Class SizeHandle
    Public lngX As Integer
    Public lngY As Integer
    Public strType As String
    Public intMousePointer As Short
End Class
