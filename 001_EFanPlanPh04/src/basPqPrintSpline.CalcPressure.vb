' Computes pressure values: Cal_Ps turns a flow and a diameter into a pressure, and the other
' functions scale a pressure by length over size, a position count and the squared flow ratio.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module basPqPrintSpline
    '圧力損失計算用：常数

    'Pa（主風道）
    Public Function Cal_AtuDu(ByRef sngMas As Single, ByRef sngLen As Single, ByRef sngDe As Single, ByRef sngbDpos As Single, ByRef sngP1 As Single, ByRef sngPv As Single) As Single

        Dim sngAtuDu As Single
        Dim sngAtuBu As Single
        Dim strAtuDu As String

        ' The friction term is always computed, and the Cal_AtuBu term is added only when sngbDpos
        ' is positive.
        sngAtuDu = sngMas * (sngLen / sngDe) * sngPv
        If sngbDpos > 0 Then
            sngAtuBu = Cal_AtuBu(sngP1, sngPv)
            sngAtuDu = sngAtuDu + (sngAtuBu * sngbDpos)
        End If

        ' The sum is converted to a string and passed to CSngSafty, whose result is returned.
        strAtuDu = sngAtuDu
        Cal_AtuDu = CSngSafty(strAtuDu)

        sngAtuDu = CSng(strAtuDu)


    End Function


    'Pa（主分岐）
    Public Function Cal_P1Bu(ByRef sngPs As Single, ByRef sngP1 As Single, ByRef sngQ As Single, ByRef sngQs As Single) As Single

        ' A zero sngQs returns 0 instead of dividing. For example, Ps=10, P1=0.5, Q=50 and Qs=100
        ' give 10·0.5·0.25 = 1.25.
        If sngQs = 0 Then
            Cal_P1Bu = 0
        Else
            Cal_P1Bu = sngPs * sngP1 * (sngQ / sngQs) ^ 2
        End If

    End Function

    'Pa（主風道）
    Public Function Cal_P1Du(ByRef sngMas As Single, ByRef sngDlen As Single, ByRef sngDsize As Single, ByRef sngP1 As Single, ByRef sngDpos As Single, ByRef sngPs As Single, ByRef sngQ As Single, ByRef sngQs As Single) As Single

        ' A zero in either divisor makes the result 0.
        If sngDsize = 0 Or sngQs = 0 Then
            Return 0
        End If

        Cal_P1Du = (sngMas * sngDlen / sngDsize + sngP1 * sngDpos) * sngPs * (sngQ / sngQs) ^ 2

    End Function

    'Ps
    Public Function Cal_Ps(ByRef sngQs As Single, ByRef sngDsize As Single) As Single
        ' Half of sngAirDensity times the square of (sngQs/3600) divided by the area of a circle
        ' with diameter sngDsize.
        Cal_Ps = 0.5 * sngAirDensity * (sngQs / 3600 / ((sngDsize / 2) ^ 2 * PI)) ^ 2

    End Function


End Module
