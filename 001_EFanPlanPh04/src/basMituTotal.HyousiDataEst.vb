' Builds the cover-sheet summary used for estimate output. For each of four fixed Syu categories
' that has rows in tblEstCalc, it adds one labelled line to H_D and totals Daisu times the
' CalcTaskPrice-adjusted Tanka into that line's amount. The grand total goes to H_D.goukei and is
' written as Estimate to the tblKenmei row whose KanriNo matches L_W.KanriNo, if that row exists.
' Errors jump to ErrExit, which either resumes or closes the readers and the Kenmei connection.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Partial Module basMituTotal
	
    '表紙情報のデータベースを作成する（見積書出力モードの時）
    Public Function Get_HyousiData_EST(ByRef intSw As Short) As Object
        Dim bFlg As Boolean
        Dim KouG As String
        Dim KouguName(2) As String
        Dim KouguFlg(2) As Short

        Dim cntR, cnt1 As Short
        Dim chk As Short

        Dim Reccnt, lngTanka, k_chk As Integer
        Dim i, j, k_cnt As Short
        Dim SyuDef(4), SyuName(4) As String

        Dim sTxt, EW_Sign As String
        Dim Sign As Short

        KouG = ""
        k_chk = 0 : k_cnt = 0
        sTxt = ""
        Sign = 0

        On Error GoTo ErrExit

        SyuDef(0) = "FY-0"
        SyuDef(1) = "FY-1"
        SyuDef(2) = "VB"
        SyuDef(3) = "ZZ"

        For i = 0 To 3
            SyuName(i) = ""
        Next i

        '製品記号Defaultの工具名
        cntR = 0
        Sign = 0
        For i = 0 To 3
            ' This pass only tests whether rows exist, packing the categories found into SyuName
            ' from index 0; e.g. if only "FY-1" and "ZZ" have rows, SyuName(0)="FY-1",
            ' SyuName(1)="ZZ" and cntR=2.
            gcmdEst.CommandText = "select * from tblEstCalc WHERE Syu='" & SyuDef(i) & "' ORDER BY Syu,Hinban"
            gdbRDEst = gcmdEst.ExecuteReader
            bFlg = gdbRDEst.HasRows()
            If bFlg = True Then
                gdbRDEst.Read()
                SyuName(cntR) = SyuDef(i)
                cntR = cntR + 1
            End If
            gdbRDEst.Close()
        Next i

        ' ReDim to cntR gives cntR+1 elements, but only indexes 0 to cntR-1 are filled and used.
        ReDim H_D.bangou(cntR)
        ReDim H_D.hinmei(cntR)
        ReDim H_D.suryou(cntR)
        ReDim H_D.Kingaku(cntR)
        ReDim H_D.Hinban(cntR)
        ReDim H_D.Plan(cntR)
        ReDim H_D.RoomIDSub(cntR)
        ReDim H_D.kisyu_no(cntR)

        For i = 0 To cntR - 1
            H_D.bangou(i) = 0
            H_D.hinmei(i) = ""
            H_D.suryou(i) = 0
            H_D.Kingaku(i) = 0
            H_D.Hinban(i) = ""
            H_D.Plan(i) = ""
            H_D.RoomIDSub(i) = ""
            H_D.kisyu_no(i) = 0
        Next i

        For i = 0 To cntR - 1
            sTxt = ""

            Select Case SyuName(i)
                Case "FY-0"
                    sTxt = "換気送風機器(FY品番)"
                    Sign = 0
                Case "FY-1"
                    sTxt = "換気送風機器(FYﾀﾞｸﾄ用部材)"
                    Sign = 1
                Case "VB"
                    sTxt = "換気送風機器(VB品番)"
                    Sign = 0
                Case "ZZ"
                    sTxt = "換気送風機器(その他)"
                    Sign = 0
            End Select
            H_D.bangou(i) = i
            H_D.hinmei(i) = sTxt
            H_D.suryou(i) = 1
            H_D.Kingaku(i) = 0
            ' Plan and RoomIDSub are String arrays, so with Option Strict Off these numbers are
            ' stored as "1" and "0".
            H_D.Plan(i) = 1
            H_D.RoomIDSub(i) = 0
            H_D.kisyu_no(i) = 1 '本数
        Next i


        'Default分のデータを取得する
        EW_Sign = ""
        For i = 0 To cntR - 1
            cnt1 = 0 : lngTanka = 0 : Reccnt = 0
            gcmdEst.CommandText = "select * from tblEstCalc WHERE Syu='" & SyuName(i) & "' ORDER BY Syu,Hinban"
            gdbRDEst = gcmdEst.ExecuteReader
            If gdbRDEst.HasRows Then
                Do While gdbRDEst.Read
                    ' Each row adds Daisu times the adjusted price; e.g. Daisu 3 with an adjusted
                    ' price of 1200 adds 3600 to this category's amount.
                    chk = CIntSafty(gdbRDEst.Item("Daisu").ToString())
                    lngTanka = CLngSafty(gdbRDEst.Item("Tanka").ToString())
                    lngTanka = CalcTaskPrice(lngTanka)
                    Reccnt = Reccnt + CLngSafty((lngTanka * chk))
                    cnt1 = cnt1 + 1
                Loop
            End If
            gdbRDEst.Close()
            H_D.Kingaku(i) = Reccnt
        Next i


        ' Reccnt is reused as the grand total, and this same value is later written to Estimate.
        Reccnt = 0
        For j = 0 To cntR - 1
            Reccnt = Reccnt + H_D.Kingaku(j)
        Next

        H_D.goukei = Reccnt


        OpenBukkenDB()

        gcmdKen.CommandText = "select * from tblKenmei WHERE KanriNo=?"
        gcmdKen.Parameters.Clear()
        gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(L_W.KanriNo))
        gdbRD = gcmdKen.ExecuteReader()
        ' The reader is closed before the UPDATE runs on the same command.
        bFlg = gdbRD.HasRows
        gdbRD.Close()
        If bFlg = True Then
            ' The @KanriNo parameter is kept so the UPDATE's placeholder binds the same value,
            ' while the total is concatenated into the SQL text.
            gcmdKen.CommandText = "UPDATE tblKenmei SET " & _
           "Estimate=" & Reccnt & _
            " WHERE KanriNo=?"
            gcmdKen.ExecuteNonQuery()
        End If
        gcmdKen.Parameters.Clear()

        If gcnKenmeiDatabase.State = ConnectionState.Open Then
            gcnKenmeiDatabase.Close()
        End If


        ' Only this path sets the result to True; leaving through ErrExit without resuming returns
        ' Nothing.
        Get_HyousiData_EST = True
        Exit Function

ErrExit:
        ' When ErrMsg returns True, handling is turned off and execution continues after the
        ' failing statement, so any later error is not caught here.
        If ErrMsg(Err.Number, "Get_HyousiData_EST") = True Then
            On Error GoTo 0
            Resume Next
        End If
        On Error GoTo 0
        If Not gdbRDEst Is Nothing AndAlso Not gdbRDEst.IsClosed Then gdbRDEst.Close()
        If Not gdbRD Is Nothing AndAlso Not gdbRD.IsClosed Then gdbRD.Close()
        If Not gcnKenmeiDatabase Is Nothing AndAlso gcnKenmeiDatabase.State = ConnectionState.Open Then
            gcnKenmeiDatabase.Close()
        End If

    End Function
End Module
