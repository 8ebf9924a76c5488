' Builds the quotation cover data in the shared H_D structure and writes the resulting total back
' to tblKenmei. Header settings come from tbl_FORM, tbl_Head and tbl_Bikou. After that, form
' pattern 1 hands off to Get_HyousiData_EST; otherwise one of two paths fills the parallel H_D
' line arrays: PlanNo below 50 builds lines from tblRoom and tblHinban, any other PlanNo from
' tblHinbanK and tblBuzaiD. Both paths first size the arrays from row counts, then append duct and
' other-parts lines and price each line by summing parts rows through CalcTaskPrice, GetTanka and
' the exclusion checks. They then fold tblEstimateNew rows in by name and sum the lines into
' H_D.goukei. The arrays share one index, so bangou(i), hinmei(i), Kingaku(i) and the rest
' describe one line.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb


Partial Module basMituTotal

    ''' <summary>
    ''' Sets its result to True on completion; the result is an Object because no type is declared.
    ''' When L2 does not resume after an error, the function ends with no value assigned. intSw is
    ''' passed to Get_HyousiData_EST, and on the PlanNo 50-and-above path a value of 1 skips merging
    ''' tblEstimateNew rows. Most state lives in shared fields (H_D, L_W, mintPtnNo, mintOldData,
    ''' the readers and commands), so L_W and mintFormPtn must be set before the call and H_D is
    ''' read after it.
    ''' </summary>
    Public Function Get_HyousiData(ByRef intSw As Short)

        Dim blnHasRows As Boolean
        Dim i As Short
        Dim intJ As Short
        Dim cmd As OleDbCommand
        Dim intFlg As Short
        Dim intT2chk As Short

        Dim intEstimate As Short
        Dim intPlanSyu As Short
        Dim intRec As Short
        Dim intRecCnt As Short
        Dim intChk As Short
        Dim intHit As Short
        ' Integer price returned by GetTanka, compared with each row's Tanka to decide whether the
        ' table price replaces the row price.
        Dim dblTanka As Integer
        Dim varTanka As Object
        Dim dblKingaku As Integer
        Dim intTotal As Integer
        Dim intHinbanNum As Short
        Dim intSanshyo As Short
        Dim intKikiFlg_N As Integer
        ' On the PlanNo 50-and-above path this tracks one past the next free slot after each
        ' append; the final per-line recalculation there starts at this index.
        Dim intKumikyo As Short
        Dim intOldHontID As Short
        Dim intFloorID As Short
        Dim intPacTanka As Integer

        Dim intKikiType As Short
        Dim aryHinban(2) As String
        Dim aryKikiType(2) As Short
        Dim intPackagedAC As Short
        Dim strKenmei As String = ""
        Dim strFloor As String
        Dim strFlg As String
        Dim strWk As String

        intKikiFlg_N = 0
        intSanshyo = 0
        intEstimate = 0
        intKikiType = 0

        ' From here any runtime error jumps to L2; only the tblEstimateNew count in the first path
        ' switches briefly to Resume Next.
        On Error GoTo L2

        Call MstHead_Chk()                  '//MstHeadがOpenされているかチェック
        Call DataHead_Chk()                 '//DataHeadがOpenされているかチェック

        cmd = New OleDbCommand
        ' cmd serves the header tables and the per-room tblHinban lookups, while the line queries
        ' run on the shared gcmd.
        cmd.Connection = gcnDatabase             '//コネクション

        '******************************************************************
        '* tbl_Formから選定パターンの読み込み
        '******************************************************************
        cmd.CommandText = "SELECT * FROM tbl_FORM"
        ' Only the first tbl_FORM row is used, and its pattern number selects which tbl_Bikou rows
        ' are read below, so this read must come before that query.
        gdbRDHead = cmd.ExecuteReader

        ' With no tbl_FORM row the defaults are pattern 1, delivery flag 0 and an empty company
        ' code.
        If gdbRDHead.HasRows = False Then
            mintPtnNo = 1                                           '//パターン　１
            H_D.nouki_flg = 0                                 '//納期は？
            H_D.kaisya_cd = ""                                       '//会社コード
        Else
            If gdbRDHead.Read Then
                mintPtnNo = CIntSafty(gdbRDHead.Item("Select_Pat_No").ToString())       '//パターン　１
                H_D.nouki_flg = CIntSafty(gdbRDHead.Item("Nouki_Sw").ToString())             '//納期は？
                H_D.kaisya_cd = Trim(gdbRDHead.Item("Kaisya_Code").ToString())              '//会社コード
            End If
        End If
        ' Each reader is closed before the shared variable is reassigned to the next query's
        ' reader.
        gdbRDHead.Close()

        '******************************************************************
        '* tbl_Headから、その他の項目を読み込み
        '******************************************************************        
        ReDim H_D.bikou(9)
        H_D.bikou(9 - 1) = ""
        cmd.CommandText = "SELECT * FROM tbl_Head"
        gdbRDHead = cmd.ExecuteReader
        ' An empty tbl_Head clears the place, freight, condition and validity fields and notes 0
        ' to 8; note 9 is left as ReDim made it.
        If gdbRDHead.HasRows = False Then
            H_D.jouken1 = ""
            H_D.jouken2 = ""
            H_D.nou_place1 = ""
            H_D.nou_place2 = ""
            H_D.untin1 = ""
            H_D.untin2 = ""
            H_D.yuko_days = 0
            For intJ = 0 To 8
                H_D.bikou(intJ) = ""
            Next intJ
        Else
            If gdbRDHead.Read Then
                H_D.nou_place1 = Trim(gdbRDHead.Item("BASHO_0").ToString())              '//納品場所
                H_D.nou_place2 = Trim(gdbRDHead.Item("BASHO_1").ToString())              '//納品場所
                H_D.untin1 = Trim(gdbRDHead.Item("UNCHIN_0").ToString())              '//運賃
                H_D.untin2 = Trim(gdbRDHead.Item("UNCHIN_1").ToString())              '//運賃
                H_D.yuko_days = CIntSafty(gdbRDHead.Item("KIGEN").ToString())           '//有効期限
                H_D.jouken1 = Trim(gdbRDHead.Item("JOKEN_0").ToString())                '//条件
                H_D.jouken2 = Trim(gdbRDHead.Item("JOKEN_1").ToString())                '//条件
            End If
        End If
        gdbRDHead.Close()

        ' The delivery date is reset to zero, and no later statement in this method sets it.
        H_D.nouyy = 0
        H_D.noumm = 0
        H_D.noudd = 0
        ' The colour and font style arrays get ten slots each, indexed like bikou.
        H_D.ColorCodeName = New String(9) {}
        H_D.Font_Style = New Short(9) {}

        intRec = 0
        strFlg = ""

        intChk = 0

        '******************************************************************
        '* tbl_Bikouから、その他備考入力項目の読み込み
        '******************************************************************    
        cmd.CommandText = "SELECT * FROM tbl_Bikou WHERE Pat_No=" & CStr(mintPtnNo) & " Order By Pat_No,RecNo"
        ' Rows come ordered by RecNo, but each RecNo writes its own index, so the order only
        ' matters when a RecNo repeats; the last such row wins.
        gdbRDHead = cmd.ExecuteReader
        If gdbRDHead.HasRows = False Then
            For intJ = 0 To 8
                H_D.bikou(intJ) = ""
            Next intJ
        Else
            Do While gdbRDHead.Read = True
                strWk = gdbRDHead.Item("RecNo").ToString()
                ' RecNo must start at 1: RecNo 1 fills index 0 and RecNo 10 fills index 9. A RecNo
                ' of 0 or above 10 gives an out-of-range index, which goes to L2.
                intRec = CIntSafty(strWk) - 1                       '//RecNo 必ず１から始まること
                H_D.bikou(intRec) = RTrim(gdbRDHead.Item("Bikou").ToString())           '//備考
                H_D.ColorCodeName(intRec) = gdbRDHead.Item("ColorCodeName").ToString() '//Font_Color
                strWk = gdbRDHead.Item("Font_Style").ToString()
                H_D.Font_Style(intRec) = CIntSafty(strWk)          '//Font_Style
            Loop
        End If
        gdbRDHead.Close()

        '*****************************************************************************
        '* 前半部分と後半部分の項目に分離する
        '*****************************************************************************
        If mintFormPtn = 1 Then
            '//S＝１：見積書の時
            Call Get_HyousiData_EST(intSw)
            ' With form pattern 1, the header fields read above stay in H_D and Get_HyousiData_EST
            ' builds the rest. The line arrays, the total and the tblKenmei update below are
            ' skipped.
            Get_HyousiData = True
            Exit Function
        End If


        ' Floor names 1 to 9 from L_W sit at indices 0 to 8, and index 9 stays empty. Floor text
        ' from tblEstimateNew is matched against these to get FloorID 1 to 9, and ZumenID or
        ' FloorID values 1 to 9 index back into them.
        Dim strFloorName(9) As String
        strFloorName(0) = L_W.Floor_1
        strFloorName(1) = L_W.Floor_2
        strFloorName(2) = L_W.Floor_3
        strFloorName(3) = L_W.Floor_4
        strFloorName(4) = L_W.Floor_5
        strFloorName(5) = L_W.Floor_6
        strFloorName(6) = L_W.Floor_7
        strFloorName(7) = L_W.Floor_8
        strFloorName(8) = L_W.Floor_9
        ' PlanNo below 50 builds lines from tblRoom and tblHinban; any other PlanNo takes the
        ' tblHinbanK and tblBuzaiD path in the Else part.
        If L_W.PlanNo < 50 Then

            ' Only counts tblHinban rows to size the line arrays; the rows themselves are queried
            ' again per line later.
            intFlg = 0
            gcmd.CommandText = "select * from tblHinban  order by RoomID,RoomIDSub"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intFlg = intFlg + 1
                Loop
            End If
            gdbRD.Close()


            intT2chk = 0

            '//Add From Here 2002/07/30
            '************************************************************
            '*  2002/07/30
            '************************************************************
            On Error Resume Next            '//2002/10/28 見えないように対処

            gcmd.CommandText = "select * from tblEstimateNew  order by SeqNumber"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intT2chk = intT2chk + 1
                Loop
            End If
            gdbRD.Close()

            '//Add to Here 2002/07/30
            On Error GoTo L2

            ' Zero here, so the capacity is the tblHinban count plus the tblEstimateNew count.
            intPackagedAC = 0

            intFlg = intFlg + intT2chk + intPackagedAC

            ' The upper bound is three times the counted rows, leaving room for room header lines,
            ' sub-lines, the duct and other-parts lines and appended estimate lines. For example,
            ' 4 tblHinban rows and 2 tblEstimateNew rows give intFlg 6 and indices 0 to 18. The
            ' pricing and total loops run only to UBound - 1, so the last slot is never summed
            ' into goukei.
            ReDim H_D.bangou(intFlg * 3)
            ReDim H_D.hinmei(intFlg * 3)
            ReDim H_D.suryou(intFlg * 3)
            ReDim H_D.Kingaku(intFlg * 3)
            ReDim H_D.Hinban(intFlg * 3)
            ReDim H_D.Plan(intFlg * 3)
            ReDim H_D.RoomIDSub(intFlg * 3)
            ReDim H_D.kisyu_no(intFlg * 3)
            ReDim H_D.FloorID(intFlg * 3)
            ReDim H_D.EstimateFlg(intFlg * 3)
            ' Every slot is cleared because ReDim without Preserve leaves strings as Nothing;
            ' unused slots then carry zero amounts into the sums.
            For intJ = 0 To intFlg * 3
                H_D.bangou(intJ) = 0           '//並び順
                H_D.hinmei(intJ) = ""
                H_D.suryou(intJ) = 0
                H_D.Kingaku(intJ) = 0
                H_D.Hinban(intJ) = ""
                H_D.Plan(intJ) = ""
                H_D.RoomIDSub(intJ) = ""
                H_D.kisyu_no(intJ) = 0
                H_D.FloorID(intJ) = 0
                H_D.EstimateFlg(intJ) = 0
            Next intJ

            ' From here intFlg is the next free slot index rather than a count.
            intFlg = 0
            gcmd.CommandText = "select * from tblRoom  order by ZumenID,SeqNumber"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                intFlg = 0      '//Add tblHinban ではなくて テスト
                Do While gdbRD.Read = True
                    ' A room with both machine-type flags at 0 produces no line. Every other room
                    ' gets a header line with RoomIDSub 0 and kisyu_no 1.
                    If Not (gdbRD.Item("KikiType_0") = 0 And gdbRD.Item("KikiType_1") = 0) Then
                        H_D.bangou(intFlg) = gdbRD.Item("RoomID")        '//並び順
                        If Len(gdbRD.Item("FloorNew").ToString()) = 2 Then
                            strFloor = gdbRD.Item("FloorNew").ToString() '//フロアー
                        Else
                            strFloor = gdbRD.Item("FloorNew").ToString() '//フロアー
                        End If
                        ' The item name is the floor text plus a fixed suffix. bangou takes the
                        ' RoomID so that the later queries can find the room's parts by it.
                        H_D.hinmei(intFlg) = strFloor & " 換気設備機器"    '//品名
                        H_D.suryou(intFlg) = 1        '//数量
                        H_D.Kingaku(intFlg) = 0
                        H_D.Plan(intFlg) = 1
                        H_D.RoomIDSub(intFlg) = 0
                        H_D.kisyu_no(intFlg) = 1
                        H_D.FloorID(intFlg) = CIntSafty(gdbRD.Item("FloorID").ToString())
                        intFlg = intFlg + 1

                        cmd.Connection = gcnDatabase

                        ' KikiType_0 = 1 lists the room's type-0 sub-lines (RoomIDSub above 0);
                        ' otherwise KikiType_1 = 1 lists its type-1 sub-lines.
                        If gdbRD.Item("KikiType_0") = 1 Then
                            cmd.CommandText = "select * from tblHinban  WHERE RoomID=" & gdbRD.Item("RoomID") & " AND RoomIDSub>0" & " AND KikiType=0" & " order by RoomID,RoomIDSub"   '//SQL文
                        ElseIf gdbRD.Item("KikiType_1") = 1 Then
                            cmd.CommandText = "select * from tblHinban  WHERE RoomID=" & gdbRD.Item("RoomID") & " AND RoomIDSub>0" & " AND KikiType=1" & " order by RoomID,RoomIDSub"   '//SQL文
                        End If


                        ' This reader is opened while the tblRoom reader on gcmd is still being
                        ' read, so the per-room query runs on the separate cmd.
                        gdbRDMst = cmd.ExecuteReader
                        If gdbRDMst.HasRows = False Then
                        Else
                            ' Each sub-line copies the room's RoomID, floor and name and takes its
                            ' RoomIDSub from tblHinban. It is kisyu_no 2 when its KikiType is 1,
                            ' else kisyu_no 1.
                            Do While gdbRDMst.Read = True
                                H_D.bangou(intFlg) = gdbRD.Item("RoomID")        '//並び順
                                strFloor = gdbRD.Item("FloorNew").ToString()    '//フロアー
                                H_D.hinmei(intFlg) = strFloor & " 換気設備機器"    '//品名
                                H_D.suryou(intFlg) = 1        '//数量
                                H_D.Kingaku(intFlg) = 0        '//金額
                                H_D.Plan(intFlg) = 1         '//見積書
                                ' RoomIDSub is stored as read; the later lookups convert it back
                                ' with CIntSafty.
                                H_D.RoomIDSub(intFlg) = gdbRDMst.Item("RoomIDSub")
                                H_D.kisyu_no(intFlg) = 1
                                strWk = gdbRDMst.Item("KikiType")
                                If CIntSafty(strWk) = 1 Then
                                    H_D.kisyu_no(intFlg) = 2
                                End If
                                H_D.FloorID(intFlg) = CIntSafty(gdbRD.Item("FloorID").ToString())
                                H_D.EstimateFlg(intFlg) = getEstimateFlg(gdbRDMst.Item("Hinban").ToString)
                                intFlg = intFlg + 1

                            Loop
                        End If
                        gdbRDMst.Close()

                        ' Only existence is needed, so HasRows is captured and the reader closed
                        ' before the same command runs the next query.
                        cmd.CommandText = "select * from tblHinban  WHERE RoomID=" & gdbRD.Item("RoomID") & " AND KikiType=0" & " order by RoomID,RoomIDSub"   '//SQL文
                        gdbRDMst = cmd.ExecuteReader
                        blnHasRows = gdbRDMst.HasRows
                        gdbRDMst.Close()
                        ' A room with type-0 rows also gets every type-1 row, including RoomIDSub
                        ' 0, as kisyu_no 2 lines. A room with none marks the most recently
                        ' appended line as kisyu_no 2; for a header with no sub-lines, this
                        ' switches the header itself to type 1.
                        If blnHasRows Then
                            cmd.CommandText = "select * from tblHinban  WHERE RoomID=" & gdbRD.Item("RoomID") & " AND KikiType=1" & " order by RoomID,RoomIDSub"   '//SQL文
                            gdbRDMst = cmd.ExecuteReader
                            If gdbRDMst.HasRows = False Then
                            Else
                                Do While gdbRDMst.Read = True
                                    H_D.bangou(intFlg) = gdbRD.Item("RoomID")        '//並び順
                                    strFloor = gdbRD.Item("FloorNew").ToString()    '//フロアー
                                    H_D.hinmei(intFlg) = strFloor & " 換気設備機器"    '//品名
                                    H_D.suryou(intFlg) = 1        '//数量
                                    H_D.Kingaku(intFlg) = 0        '//金額
                                    H_D.Plan(intFlg) = 1         '//見積書
                                    H_D.RoomIDSub(intFlg) = gdbRDMst.Item("RoomIDSub")
                                    H_D.kisyu_no(intFlg) = 2
                                    H_D.FloorID(intFlg) = CIntSafty(gdbRD.Item("FloorID").ToString())
                                    H_D.EstimateFlg(intFlg) = getEstimateFlg(gdbRDMst.Item("Hinban").ToString)
                                    intFlg = intFlg + 1
                                Loop
                            End If
                        Else
                            H_D.kisyu_no(intFlg - 1) = 2
                        End If
                        gdbRDMst.Close()

                    End If
                Loop
            End If
            gdbRD.Close()

            ' The duct parts line (bangou 310, Plan 500, FloorID 10, EstimateFlg 310) is added
            ' only when tblBuzaiK holds RoomID 310 rows. Its amount is set by the 310 to 999 loop
            ' further down.
            gcmd.CommandText = "select * from tblBuzaiK  WHERE RoomID=310"
            gdbRD = gcmd.ExecuteReader
            blnHasRows = gdbRD.HasRows
            gdbRD.Close()
            If blnHasRows = False Then
            Else
                H_D.bangou(intFlg) = 310        '//並び順
                H_D.hinmei(intFlg) = "ダクト用部材"    '//品名
                H_D.Hinban(intFlg) = " "
                H_D.suryou(intFlg) = 1        '//数量
                H_D.Kingaku(intFlg) = 0        '//金額
                H_D.Plan(intFlg) = 500         '//見積書
                H_D.FloorID(intFlg) = 10
                H_D.EstimateFlg(intFlg) = H_D.bangou(intFlg)
                intFlg = intFlg + 1
            End If


            '************************************************************
            '* 2002/07/22 " 'その他部材'...kisyu_no=1 "
            '************************************************************
            Dim intRoomID As Short
            Dim intRoomOld As Short

            '//Add From Here
            intRoomID = 0
            intRoomOld = 0

            ' Adds one "その他部材" line per RoomID in 400 to 499. Rows arrive ordered by RoomID, so a
            ' new line starts only when the RoomID changes; RoomIDs 401, 401, 402 give two lines.
            gcmd.CommandText = "select * from tblBuzai  WHERE (RoomID>=400 and RoomID<500) ORDER BY RoomID"
            gdbRD = gcmd.ExecuteReader

            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intRoomID = CIntSafty(gdbRD.Item("RoomID").ToString())

                    ' A RoomID that converts to 0 is counted as 400.
                    If intRoomID = 0 Then
                        intRoomID = 400
                    End If

                    If intRoomID <> intRoomOld Then
                        H_D.bangou(intFlg) = intRoomID        '//並び順
                        H_D.hinmei(intFlg) = "その他部材"    '//品名
                        H_D.Hinban(intFlg) = " "
                        H_D.suryou(intFlg) = 1        '//数量
                        H_D.Kingaku(intFlg) = 0        '//金額
                        H_D.Plan(intFlg) = 1         '//見積書
                        H_D.RoomIDSub(intFlg) = 0

                        H_D.kisyu_no(intFlg) = 1

                        H_D.FloorID(intFlg) = 10

                        H_D.EstimateFlg(intFlg) = H_D.bangou(intFlg)
                        intFlg = intFlg + 1

                    End If

                    intRoomOld = intRoomID
                Loop
            End If
            gdbRD.Close()

            '************************************************************
            '* 2002/07/22 'tblBuzai' end
            '************************************************************
            For i = 0 To UBound(H_D.bangou) - 1

                ' Runs the query at most twice. A kisyu_no 1 line with RoomIDSub 0 and no type-0
                ' row is switched to kisyu_no 2 and retried with KikiType 1. Any other miss, or a
                ' miss on the second attempt, leaves through Exit Do with an empty reader.
                Do

                    If H_D.kisyu_no(i) = 1 Then
                        '//change 'from tblbuzai' to 'from tblHinban' 2002/07/12
                        gcmd.CommandText = "select * from tblHinban  WHERE RoomID=" & CIntSafty(H_D.bangou(i)) & " AND RoomIDSub=" & CIntSafty(H_D.RoomIDSub(i)) & " AND KikiType=0" & " ORDER BY RoomID,RoomIDSub"  '//SQL文
                    Else
                        gcmd.CommandText = "select * from tblHinban  WHERE RoomID=" & CIntSafty(H_D.bangou(i)) & " AND RoomIDSub=" & CIntSafty(H_D.RoomIDSub(i)) & " AND KikiType=1" & " ORDER BY RoomID,RoomIDSub"  '//SQL文
                    End If
                    gdbRD = gcmd.ExecuteReader
                    If gdbRD.HasRows = False Then
                        If H_D.kisyu_no(i) = 1 And CIntSafty(H_D.RoomIDSub(i)) = 0 Then
                            H_D.kisyu_no(i) = 2
                            gdbRD.Close()
                            Continue Do
                        End If
                    End If
                    Exit Do
                Loop

                ' Items that GetNoEstimate marks with 1 are skipped. When several rows match, the
                ' last one read sets Hinban and Kingaku. A Daisu of 0 or less keeps the quantity
                ' already set: 1 for appended lines, 0 for empty slots.
                Do While gdbRD.Read = True
                    intEstimate = GetNoEstimate(gdbRD.Item("Hinban").ToString())
                    If intEstimate = 1 Then
                        Continue Do         '//見積書外し品（持ち帰り品・メーカー支給品など）
                    End If
                    If gdbRD.Item("Daisu") > 0 Then
                        H_D.suryou(i) = gdbRD.Item("Daisu")        '//台数
                    End If
                    H_D.Hinban(i) = gdbRD.Item("Hinban").ToString()
                    ' The row Tanka is the default. A positive GetTanka price that differs
                    ' replaces it, so Tanka 1000 with GetTanka 1200 gives 1200. GetTanka 0 with
                    ' gintTanka3_NG = 1 sets the price to 0.
                    H_D.Kingaku(i) = gdbRD.Item("Tanka")        '//金額
                    dblTanka = GetTanka(gdbRD.Item("Hinban").ToString())
                    If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                        '//台帳登録品　即ち　新2019単価（tblBuzai_N）の品番がHinban_NNに存在しており
                        '//その単価（tblBuzai_N）が選定リストにある（tblBuzai）単価と異なっているとき
                        H_D.Kingaku(i) = dblTanka
                    End If
                    If dblTanka = 0 And gintTanka3_NG = 1 Then
                        '//DB（単価テーブル）に無し
                        '//台帳に無い（アップしていない）品番
                        H_D.Kingaku(i) = dblTanka
                    End If
                    ' EstimateFlg follows the item number of the last row read.
                    H_D.EstimateFlg(i) = getEstimateFlg(gdbRD.Item("Hinban").ToString())
                Loop
                gdbRD.Close()

            Next i

            '2013/04/04 --str 追加
            '金額計算（123％つけた後に計算する）
            For i = 0 To UBound(H_D.bangou) - 1
                intTotal = 0
                dblKingaku = CalcTaskPrice(H_D.Kingaku(i))
                intHinbanNum = H_D.suryou(i)
                ' A unit price whose CalcTaskPrice is 1500 with suryou 2 starts intTotal at 3000.
                intTotal = CLngSafty(dblKingaku * intHinbanNum)

                intRecCnt = 0
                If H_D.kisyu_no(i) = 1 Then
                    gcmd.CommandText = "select * from tblBuzai  WHERE RoomID=" & CIntSafty(H_D.bangou(i)) & " AND RoomIDSub=" & CIntSafty(H_D.RoomIDSub(i)) & " AND KikiType=0" & " ORDER BY RoomID,RoomIDSub"  '//SQL文
                Else
                    gcmd.CommandText = "select * from tblBuzai  WHERE RoomID=" & CIntSafty(H_D.bangou(i)) & " AND RoomIDSub=" & CIntSafty(H_D.RoomIDSub(i)) & " AND KikiType=1" & " ORDER BY RoomID,RoomIDSub"  '//SQL文
                End If

                ' On this path PlanNo is already below 50, so bangou values 400 to 499 select
                ' their tblBuzai rows by RoomID alone, without the KikiType filter.
                If L_W.PlanNo < 80 Then
                    If H_D.bangou(i) >= 400 And H_D.bangou(i) < 500 Then
                        '//2008/04/02 str
                        '//2008/04/02 その他部材の時は機器区分無しでセレクト
                        'Side_Kikiタイプ
                        gcmd.CommandText = "select * from tblBuzai  WHERE RoomID=" & CIntSafty(H_D.bangou(i)) & " ORDER BY RoomID,RoomIDSub"  '//SQL文
                        '//2008/04/02 end
                    End If
                End If


                gdbRD = gcmd.ExecuteReader
                If gdbRD.HasRows = False Then
                Else
                    If H_D.bangou(i) < 400 And H_D.bangou(i) > 500 And (Trim(H_D.Hinban(i)) = "" Or Trim(H_D.Hinban(i)) = "#") Then
                    Else
                        Do While gdbRD.Read = True
                            ' Only parts whose RoomIDSub equals the line's RoomIDSub are counted;
                            ' this matters for the RoomID-only query, which returns the parts of
                            ' every sub-line.
                            If CIntSafty(H_D.RoomIDSub(i)) = gdbRD.Item("RoomIDSub") Then
                                ' A part is left out (intSanshyo 1) in four cases: gintSwFlg is 1
                                ' and IsSW flags its GetKikiFlg_N value; GetNoEstimate returns 1;
                                ' Out_Flg is 1; or the line lies outside 400 to 500 and has a
                                ' blank or "#" item number.
                                intSanshyo = 0
                                If gintSwFlg = 1 Then
                                    intKikiFlg_N = GetKikiFlg_N(gdbRD.Item("HinbanB").ToString())
                                    If IsSW(intKikiFlg_N) = 1 Then
                                        intSanshyo = 1
                                    End If
                                End If
                                intEstimate = GetNoEstimate(gdbRD.Item("HinbanB").ToString())
                                If intEstimate = 1 Then
                                    intSanshyo = 1
                                End If

                                If CIntSafty(gdbRD.Item("Out_Flg").ToString()) = 1 Then
                                    intSanshyo = 1
                                End If

                                If (H_D.bangou(i) < 400 Or H_D.bangou(i) > 500) And (Trim(H_D.Hinban(i)) = "" Or Trim(H_D.Hinban(i)) = "#") Then
                                    intSanshyo = 1
                                    Debug.Print(gdbRD.Item("HinbanB").ToString())
                                End If

                                If intSanshyo = 0 Then
                                    ' The part price starts from the row Tanka and follows the
                                    ' same GetTanka override as above, while a null HinbanB keeps
                                    ' the row price. A CalcTaskPrice result of 800 with Daisu 3
                                    ' adds 2400.
                                    varTanka = gdbRD.Item("Tanka")
                                    dblKingaku = CalcTaskPrice(varTanka)

                                    If IsDBNull(gdbRD.Item("HinbanB")) Then
                                    Else
                                        dblTanka = GetTanka(gdbRD.Item("HinbanB").ToString())        '//HinbanB = HinbanならやらないＳＱＬ
                                        If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                            dblKingaku = CalcTaskPrice(dblTanka)
                                        End If
                                        If dblTanka = 0 And gintTanka3_NG = 1 Then
                                            dblKingaku = CalcTaskPrice(dblTanka)
                                        End If
                                    End If

                                    ' The part row's Daisu scales its own price; the line's suryou
                                    ' only scales the starting amount.
                                    intHinbanNum = gdbRD.Item("Daisu")
                                    intTotal = intTotal + CLngSafty(dblKingaku * intHinbanNum)

                                    intRecCnt = intRecCnt + 1
                                End If
                            End If
                        Loop
                    End If
                End If

                gdbRD.Close()
                ' The line amount is overwritten even when no parts match; it then holds only the
                ' scaled unit price times the quantity.
                H_D.Kingaku(i) = intTotal
            Next i

            '2013/04/04 --- end 追加


            For i = 0 To UBound(H_D.bangou) - 1
                ' Lines with bangou 310 to 999 are priced again from tblBuzaiK rows of the same
                ' RoomID, skipping Out_Flg 1 rows. Because this runs after the previous loop, it
                ' replaces that amount, but only when such rows exist.
                If CIntSafty(H_D.bangou(i)) >= 310 And CIntSafty(H_D.bangou(i)) < 1000 Then
                    intTotal = 0
                    dblKingaku = 0

                    intHinbanNum = 1
                    ' The line's bangou is used directly as the RoomID filter.
                    gcmd.CommandText = "select * from tblBuzaiK  WHERE RoomID=" & CStr(H_D.bangou(i)) & " ORDER BY Syu"  '//SQL文
                    gdbRD = gcmd.ExecuteReader
                    If gdbRD.HasRows = False Then
                    Else
                        Do While gdbRD.Read = True
                            If CIntSafty(gdbRD.Item("Out_Flg").ToString()) = 1 Then
                                Continue Do
                            End If
                            varTanka = gdbRD.Item("Tanka")
                            dblKingaku = CalcTaskPrice(varTanka)
                            dblTanka = GetTanka(gdbRD.Item("HinbanB"))        '//HinbanB = HinbanならやらないＳＱＬ
                            If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                dblKingaku = CalcTaskPrice(dblTanka)
                            End If
                            If dblTanka = 0 And gintTanka3_NG = 1 Then
                                dblKingaku = CalcTaskPrice(dblTanka)
                            End If
                            intHinbanNum = gdbRD.Item("Daisu")
                            intTotal = intTotal + CLngSafty(dblKingaku * intHinbanNum)
                        Loop
                        H_D.Kingaku(i) = intTotal
                    End If
                    gdbRD.Close()
                End If
            Next i

            ' Slots from here on receive tblEstimateNew rows. The name match below only looks at
            ' these appended slots, so estimate rows with the same BaseName fold into one line.
            intT2chk = intFlg

            '//Add From Here 2002/07/30
            gcmd.CommandText = "select * from tblEstimateNew  order by SeqNumber"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intHit = 0

                    For intJ = intT2chk To intFlg
                        If Trim(H_D.hinmei(intJ)) = Trim(gdbRD.Item("BaseName").ToString()) Then

                            intSanshyo = 0
                            ' With gintSwFlg 1 and IsSW set, Syu 100 stays, Syu 101 and above are
                            ' excluded, and Syu below 100 also stays.
                            If gintSwFlg = 1 Then
                                intKikiFlg_N = GetKikiFlg_N(gdbRD.Item("Hinban").ToString())
                                If IsSW(intKikiFlg_N) = 1 Then
                                    strWk = gdbRD.Item("Syu").ToString()
                                    intPlanSyu = CIntSafty(strWk)
                                    Select Case intPlanSyu
                                        Case 100        'コントローラー
                                        Case Is >= 101          '組み込みユニット
                                            intSanshyo = 1
                                    End Select
                                End If
                            End If
                            intEstimate = GetNoEstimate(gdbRD.Item("Hinban").ToString())
                            If intEstimate = 1 Then
                                intSanshyo = 1
                            End If
                            ' intHit is set even for an excluded row, so an excluded row whose
                            ' name matches never creates a new line.
                            If intSanshyo = 0 Then
                                H_D.bangou(intJ) = gdbRD.Item("SeqNumber")        '//並び順
                                H_D.hinmei(intJ) = gdbRD.Item("BaseName").ToString()        '//品名
                                H_D.Hinban(intJ) = gdbRD.Item("Hinban").ToString()         '//品番
                                H_D.suryou(intJ) = 1        '//数量

                                '*******************************************************************
                                '* tblBuzai_N 台帳登録品の単価取得
                                '* 単価３：データーベース（ローカル）に自分が使った同じ品番があるか？
                                '* 単価４：上記単価で　時間給　（品番　１０３　－　接続アダプタ）
                                '* ＰＣＤ関連の部材・・・とりあえず現状の単価を使用する
                                '*******************************************************************
                                dblTanka = GetTanka(gdbRD.Item("Hinban").ToString())

                                '接続アダプタ
                                strWk = gdbRD.Item("Syu").ToString()
                                ' For Syu 102, the row Tanka is used as the table price. Since it
                                ' then equals Tanka, the amount comes from the Kingaku column,
                                ' unless Tanka is 0 and gintTanka3_NG is 1.
                                If CIntSafty(strWk) = 102 Then
                                    strWk = gdbRD.Item("Tanka").ToString()
                                    dblTanka = CLngSafty(strWk)
                                End If

                                ' Merged rows add to the existing amount. A differing positive
                                ' table price, or the zero-price case, adds CalcTaskPrice(price) ×
                                ' Daisu; otherwise CalcTaskPrice of the row's Kingaku column is
                                ' added without Daisu.
                                If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                    H_D.Kingaku(intJ) = H_D.Kingaku(intJ) + (CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu"))) '//金額 
                                Else
                                    If dblTanka = 0 And gintTanka3_NG = 1 Then
                                        H_D.Kingaku(intJ) = H_D.Kingaku(intJ) + (CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu"))) '//金額 
                                    Else
                                        H_D.Kingaku(intJ) = H_D.Kingaku(intJ) + CalcTaskPrice(gdbRD.Item("Kingaku")) '//金額 
                                    End If
                                End If
                                ' Merged lines are marked Plan 500, while new lines below get Plan
                                ' 1.
                                H_D.Plan(intJ) = 500        '//見積書
                            End If

                            intHit = 1
                            Exit For

                        End If
                    Next
                    ' An unmatched row that GetNoEstimate does not exclude becomes a new line at
                    ' intFlg; the switch and Syu checks above apply only to matched rows.
                    If intHit = 0 Then
                        intEstimate = GetNoEstimate(gdbRD.Item("Hinban").ToString())
                        If intEstimate = 1 Then
                        Else
                            H_D.bangou(intFlg) = gdbRD.Item("SeqNumber")        '//並び順
                            H_D.hinmei(intFlg) = gdbRD.Item("BaseName").ToString()        '//品名
                            H_D.Hinban(intFlg) = gdbRD.Item("Hinban").ToString()         '//品番
                            H_D.suryou(intFlg) = 1        '//数量

                            '*******************************************************************
                            '* tblBuzai_N 台帳登録品の単価取得
                            '* 単価３：データーベース（ローカル）に自分が使った同じ品番があるか？
                            '* 単価４：上記単価で　時間給　（品番　１０３　－　接続アダプタ）
                            '* ＰＣＤ関連の部材・・・とりあえず現状の単価を使用する
                            '*******************************************************************
                            dblTanka = GetTanka(gdbRD.Item("Hinban").ToString())

                            '接続アダプタ
                            strWk = gdbRD.Item("Syu").ToString()
                            If CIntSafty(strWk) = 102 Then
                                strWk = gdbRD.Item("Tanka").ToString()
                                dblTanka = CLngSafty(strWk)
                            End If


                            If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                H_D.Kingaku(intFlg) = CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu")) '//金額 
                            Else
                                If dblTanka = 0 And gintTanka3_NG = 1 Then
                                    H_D.Kingaku(intFlg) = CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu")) '//金額 
                                Else
                                    H_D.Kingaku(intFlg) = CalcTaskPrice(gdbRD.Item("Kingaku")) '//金額 
                                End If
                            End If
                            H_D.Plan(intFlg) = 1        '//見積書
                            Dim iii As Short
                            iii = 99
                            intJ = 0
                            ' The floor text is compared with the nine L_W floor names. A match at
                            ' index 2 (Floor_3) gives FloorID 3, and no match leaves 99.
                            Do
                                If strFloorName(intJ) = Trim(gdbRD.Item("Floor").ToString()) Then
                                    iii = intJ + 1
                                    Exit Do
                                End If
                                intJ = intJ + 1
                            Loop Until intJ > 8
                            ' An unmatched floor gives FloorID 10 and EstimateFlg 600 + SeqNumber,
                            ' so SeqNumber 5 gives 605. A matched floor takes getEstimateFlg of
                            ' the item number.
                            If iii = 99 Then
                                H_D.FloorID(intFlg) = 10
                                H_D.EstimateFlg(intFlg) = 600 + gdbRD.Item("SeqNumber")
                            Else
                                H_D.FloorID(intFlg) = iii
                                H_D.EstimateFlg(intFlg) = getEstimateFlg(gdbRD.Item("Hinban").ToString)
                            End If
                            intFlg = intFlg + 1
                        End If
                    End If

                Loop
            End If

            gdbRD.Close()

            '//2017/02/04(browse @2017/01) str
            intTotal = 0
            ' goukei sums indices 0 to UBound - 1, the same range the pricing loops cover.
            For i = 0 To UBound(H_D.bangou) - 1
                intTotal = intTotal + H_D.Kingaku(i)
            Next i
            H_D.goukei = intTotal     '//TotalKingaku

            '//2017/02/04(browse) end

        Else
            ' Capacity for PlanNo 50 and above is the sum of: tblHinbanK rows, two more when that
            ' table has rows, tblEstimateNew rows, tblBuzaiD rows with HontID 1000 and up, and
            ' five spare slots. For example, 3 + 2 + 1 + 2 + 5 gives intFlg 13 and indices 0 to
            ' 13.
            intFlg = 0
            gcmd.CommandText = "select * from tblHinbanK  order by LHflg,GroopNo"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intFlg = intFlg + 1
                Loop
                intFlg = intFlg + 1
                intFlg = intFlg + 1 '//2018/11 ダクト１、ダクト２
            End If
            gdbRD.Close()

            intT2chk = 0

            gcmd.CommandText = "select * from tblEstimateNew  order by SeqNumber"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intT2chk = intT2chk + 1
                Loop
            End If
            gdbRD.Close()

            intFlg = intFlg + intT2chk

            ' 電材

            intT2chk = 0

            gcmd.CommandText = "select * from tblBuzaiD  WHERE HontID>=1000 ORDER BY HontID"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intT2chk = intT2chk + 1
                Loop
            End If
            gdbRD.Close()

            intFlg = intFlg + intT2chk + 5

            ' Here the upper bound is the count itself, not three times it. kisyu_no is not
            ' resized on this path, and RoomIDSub is resized but not cleared below.
            ReDim H_D.bangou(intFlg)
            ReDim H_D.hinmei(intFlg)
            ReDim H_D.suryou(intFlg)
            ReDim H_D.Kingaku(intFlg)
            ReDim H_D.Hinban(intFlg)
            ReDim H_D.Plan(intFlg)
            ReDim H_D.RoomIDSub(intFlg)
            ReDim H_D.FloorID(intFlg)

            ReDim H_D.EstimateFlg(intFlg)

            For intJ = 0 To intFlg
                H_D.bangou(intJ) = 0           '//並び順
                H_D.hinmei(intJ) = ""
                H_D.suryou(intJ) = 0
                H_D.Kingaku(intJ) = 0
                H_D.Hinban(intJ) = ""
                H_D.Plan(intJ) = ""
                H_D.FloorID(intJ) = 0
                H_D.EstimateFlg(intJ) = 0

            Next intJ


            ' intFlg again becomes the next free slot.
            intFlg = 0

            gcmd.CommandText = "select * from tblHinbanK  order by FloorID,GroopNo"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else

                Do While gdbRD.Read = True

                    ' Excluded items are skipped before a slot is taken, so they leave no gap.
                    intEstimate = GetNoEstimate(gdbRD.Item("Hinban").ToString())
                    If intEstimate = 1 Then
                        Continue Do         '//見積書外し品（持ち帰り品・メーカー支給品など）
                    End If

                    H_D.bangou(intFlg) = gdbRD.Item("GroopNo")        '//並び順

                    If Len(gdbRD.Item("FloorNew").ToString()) = 2 Then
                        strFloor = gdbRD.Item("FloorNew").ToString() '//フロアー
                    Else
                        strFloor = gdbRD.Item("FloorNew").ToString() '//フロアー
                    End If

                    ' PlanNo 51 to 59 lines use the floor plus PlanName and get Plan 500. Other
                    ' lines get the generic name and a Plan equal to their own slot index.
                    If gdbRD.Item("PlanNo") > 50 And gdbRD.Item("PlanNo") < 60 Then
                        H_D.hinmei(intFlg) = strFloor & " " & gdbRD.Item("PlanName")
                    Else
                        H_D.hinmei(intFlg) = strFloor & " 換気設備機器"    '//品名
                    End If
                    H_D.Hinban(intFlg) = gdbRD.Item("Hinban")
                    H_D.suryou(intFlg) = 1        '//数量
                    H_D.Kingaku(intFlg) = 0        '//金額

                    If gdbRD.Item("PlanNo") > 50 And gdbRD.Item("PlanNo") < 60 Then
                        H_D.Plan(intFlg) = 500         '//見積書
                    Else
                        H_D.Plan(intFlg) = intFlg         '//見積書
                    End If

                    H_D.FloorID(intFlg) = CIntSafty(gdbRD.Item("FloorID").ToString())
                    H_D.EstimateFlg(intFlg) = getEstimateFlg(gdbRD.Item("Hinban").ToString)
                    intFlg = intFlg + 1
                    ' intKumikyo moves to one past the next free slot after every append; after
                    ' filling slot 4, intFlg is 5 and intKumikyo is 6.
                    intKumikyo = intFlg + 1
                    '//2018/11 組込用にもう一つスペースを空けておく
                Loop
            End If
            gdbRD.Close()

            '// tblbuzaiD
            intOldHontID = 0
            ' Produces one line per HontID: a new line starts whenever HontID differs from the
            ' previous row's. Rows sharing a HontID must therefore arrive next to each other to
            ' give a single line.
            gcmd.CommandText = "select * from tblBuzaiD  WHERE HontID>=1000"
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    If intOldHontID <> gdbRD.Item("HontID") Then
                        H_D.bangou(intFlg) = gdbRD.Item("HontID")        '//並び順
                        ' The floor text comes from ZumenID (1 to 9 maps to the L_W floor names),
                        ' and a nonzero FloorID then overrides it. A FloorID of 0 makes the line's
                        ' FloorID fall back to ZumenID.
                        strWk = gdbRD.Item("ZumenID").ToString()
                        If CIntSafty(strWk) = 0 Then
                            strFloor = ""
                        Else
                            strFloor = strFloorName(gdbRD.Item("ZumenID").ToString - 1) '//フロアー
                        End If
                        strWk = gdbRD.Item("FloorID").ToString()
                        intFloorID = CIntSafty(strWk)
                        If intFloorID = 0 Then
                        Else
                            strFloor = strFloorName(intFloorID - 1)
                        End If
                        H_D.hinmei(intFlg) = strFloor & " 換気設備機器"    '//品名
                        H_D.Hinban(intFlg) = ""
                        H_D.suryou(intFlg) = 1        '//数量
                        H_D.Kingaku(intFlg) = 0        '//金額
                        ' Each HontID line gets Plan 500 and an empty item number. Its amount is
                        ' set by the tblBuzaiK pricing loop, where HontID 1000 and above falls in
                        ' the first rule set.
                        H_D.Plan(intFlg) = 500         '//見積書
                        H_D.RoomIDSub(intFlg) = 0
                        intOldHontID = gdbRD.Item("HontID")
                        H_D.FloorID(intFlg) = intFloorID
                        If intFloorID = 0 Then
                            strWk = gdbRD.Item("ZumenID").ToString()
                            H_D.FloorID(intFlg) = CIntSafty(strWk)
                        End If
                        H_D.EstimateFlg(intFlg) = getEstimateFlg(gdbRD.Item("Hinban").ToString)
                        intFlg = intFlg + 1
                        intKumikyo = intFlg + 1
                        '//2018/11 組込用にもう一つスペースを空けておく
                    End If
                Loop
            End If
            gdbRD.Close()
            '2018/10 ★ダクト用部材"

            H_D.bangou(intFlg) = 310        '//並び順
            H_D.hinmei(intFlg) = "ダクト用部材"    '//品名
            H_D.Hinban(intFlg) = " "
            H_D.suryou(intFlg) = 1        '//数量
            H_D.Kingaku(intFlg) = 0        '//金額
            H_D.Plan(intFlg) = 500         '//見積書
            H_D.FloorID(intFlg) = 10
            H_D.EstimateFlg(intFlg) = H_D.bangou(intFlg)
            intFlg = intFlg + 1
            intKumikyo = intFlg + 1
            '//2018/11 組込用にもう一つスペースを空けておく

            '2018/10 ★ダクト用部材"

            H_D.bangou(intFlg) = 311        '//並び順
            H_D.hinmei(intFlg) = "ダクト用部材(空調)"    '//品名
            H_D.Hinban(intFlg) = " "
            H_D.suryou(intFlg) = 1        '//数量
            H_D.Kingaku(intFlg) = 0        '//金額
            H_D.Plan(intFlg) = 500         '//見積書
            H_D.FloorID(intFlg) = 10
            H_D.EstimateFlg(intFlg) = H_D.bangou(intFlg)
            intFlg = intFlg + 1
            intKumikyo = intFlg + 1

            ' mintOldData is reset before the duct decision, and the tblBuzaiK pricing loop below
            ' reads it.
            mintOldData = 0
            gcmd.CommandText = "select * from tblBuzaiK  WHERE (RoomID=310 Or RoomID=311) ORDER BY Syu"
            gdbRD = gcmd.ExecuteReader
            blnHasRows = gdbRD.HasRows
            gdbRD.Close()
            ' With no 310 or 311 rows, SetDuctMitu runs unless eco mode is on and mintDuctCalcSw
            ' is 0; eco mode with PlanNo 50 to 60 also sets mintOldData to 2 first. With rows
            ' present, SetDuctMitu runs only when mintDuctCalcSw is 1. The wait cursor is shown
            ' only around that call.
            If blnHasRows = False Then
                If gIni.intEcoMode = 1 And mintDuctCalcSw = 0 Then
                    mintOldData = 0
                Else
                    If gIni.intEcoMode = 1 And L_W.PlanNo <= 60 Then
                        mintOldData = 2
                    End If
                    frmMain.Cursor = Cursors.WaitCursor
                    Call SetDuctMitu()
                    frmMain.Cursor = Cursors.Default
                End If
            Else
                If mintDuctCalcSw = 1 Then
                    frmMain.Cursor = Cursors.WaitCursor
                    Call SetDuctMitu()
                    frmMain.Cursor = Cursors.Default
                End If
            End If

            '************************************************************
            '* 2002/07/22 'その他部材'
            '************************************************************
            Dim intRoomID As Short
            Dim intRoomOld As Short
            '//Add From Here
            intRoomID = 0
            intRoomOld = 0

            ' Uses the same one-line-per-RoomID grouping as the first path, but reads tblBuzaiK
            ' and sets Plan 500.
            gcmd.CommandText = "select * from tblBuzaiK  WHERE (RoomID>=400 and RoomID<500) ORDER BY RoomID,Syu"
            gdbRD = gcmd.ExecuteReader

            If gdbRD.HasRows = False Then
            Else
                Do While gdbRD.Read = True
                    intRoomID = CIntSafty(gdbRD.Item("RoomID").ToString())
                    If intRoomID = 0 Then
                        intRoomID = 400
                    End If
                    If intRoomID <> intRoomOld Then
                        H_D.bangou(intFlg) = intRoomID        '//並び順
                        H_D.hinmei(intFlg) = "その他部材"    '//品名
                        H_D.Hinban(intFlg) = " "
                        H_D.suryou(intFlg) = 1        '//数量
                        H_D.Kingaku(intFlg) = 0        '//金額
                        H_D.Plan(intFlg) = 500         '//見積書
                        H_D.FloorID(intFlg) = 10
                        H_D.EstimateFlg(intFlg) = H_D.bangou(intFlg)
                        intFlg = intFlg + 1
                        intKumikyo = intFlg + 1
                        '//2018/11 組込用にもう一つスペースを空けておく
                    End If
                    intRoomOld = intRoomID
                Loop
            End If
            gdbRD.Close()

            '************************************************************
            '* 2002/07/22 'tblBuzai' end
            '************************************************************
            '2013/04/04 --- str
            '2013/04/04 Ｋ系備品数量　（PAC台数に拘らず品番日数台数）を追加
            For i = 0 To UBound(H_D.bangou) - 1
                intTotal = 0
                dblKingaku = 0
                intHinbanNum = 1
                gcmd.CommandText = "select * from tblBuzaiK  WHERE RoomID=" & CStr(H_D.bangou(i)) & " ORDER BY Syu"  '//SQL文
                gdbRD = gcmd.ExecuteReader
                If gdbRD.HasRows = False Then
                Else
                    Do While gdbRD.Read = True
                        If CIntSafty(H_D.bangou(i)) < 310 Or CIntSafty(H_D.bangou(i)) >= 1000 Then
                            If mintOldData = 1 Then
                                varTanka = gdbRD.Item("Tanka")
                                dblKingaku = CalcTaskPrice(varTanka)
                                dblTanka = GetTanka(gdbRD.Item("HinbanB"))        '//HinbanB = HinbanならやらないＳＱＬ
                                If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                    dblKingaku = CalcTaskPrice(dblTanka)
                                End If
                                If dblTanka = 0 And gintTanka3_NG = 1 Then
                                    dblKingaku = CalcTaskPrice(dblTanka)
                                End If
                            Else
                                ' Syu 1 and 8 rows add nothing. Other rows are excluded by the
                                ' same switch, GetNoEstimate and Out_Flg checks used elsewhere.
                                Select Case gdbRD.Item("Syu")
                                    Case 1, 8
                                    Case Else
                                        intSanshyo = 0
                                        If gintSwFlg = 1 Then
                                            intKikiFlg_N = GetKikiFlg_N(gdbRD.Item("HinbanB").ToString())
                                            If IsSW(intKikiFlg_N) = 1 Then
                                                intSanshyo = 1
                                            End If
                                        End If

                                        intEstimate = GetNoEstimate(gdbRD.Item("HinbanB").ToString())
                                        If intEstimate = 1 Then
                                            intSanshyo = 1
                                        End If

                                        If CIntSafty(gdbRD.Item("Out_Flg").ToString()) = 1 Then
                                            intSanshyo = 1
                                        End If

                                        If intSanshyo = 0 Then
                                            varTanka = gdbRD.Item("Tanka")
                                            dblKingaku = CalcTaskPrice(varTanka)
                                            dblTanka = GetTanka(gdbRD.Item("HinbanB").ToString())        '//HinbanB = HinbanならやらないＳＱＬ
                                            intPacTanka = 0

                                            '//2016/10 str 単価区分　PAC台数と部材台数が異なる場合でも単価の読込は台数が1の品番参照
                                            intPacTanka = Get_PacTanka_Set(gdbRD.Item("HinbanB").ToString(), H_D.bangou(i))

                                            If intPacTanka > 0 Then
                                                dblTanka = intPacTanka
                                            End If
                                            '//2016/10

                                            If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                                dblKingaku = CalcTaskPrice(dblTanka)
                                            End If
                                            If dblTanka = 0 And gintTanka3_NG = 1 Then
                                                dblKingaku = CalcTaskPrice(dblTanka)
                                            End If
                                            intHinbanNum = gdbRD.Item("Daisu")
                                            intTotal = intTotal + CLngSafty(dblKingaku * intHinbanNum)
                                        End If
                                End Select
                            End If
                        Else
                            ' Duct and other-parts rows are left out only by GetNoEstimate or
                            ' Out_Flg; no switch or Syu check applies.
                            intEstimate = GetNoEstimate(gdbRD.Item("HinbanB").ToString())
                            If intEstimate = 1 Then
                            Else
                                If CIntSafty(gdbRD.Item("Out_Flg").ToString()) = 1 Then
                                Else
                                    varTanka = gdbRD.Item("Tanka")
                                    dblKingaku = CalcTaskPrice(varTanka)
                                    dblTanka = GetTanka(gdbRD.Item("HinbanB"))        '//HinbanB = HinbanならやらないＳＱＬ
                                    If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                        dblKingaku = CalcTaskPrice(dblTanka)
                                    End If
                                    If dblTanka = 0 And gintTanka3_NG = 1 Then
                                        dblKingaku = CalcTaskPrice(dblTanka)
                                    End If
                                    intHinbanNum = gdbRD.Item("Daisu")
                                    intTotal = intTotal + CLngSafty(dblKingaku * intHinbanNum)
                                End If
                            End If
                        End If
                    Loop
                    H_D.Kingaku(i) = intTotal
                End If
                gdbRD.Close()
            Next i

            ' intSw = 1 skips merging tblEstimateNew rows on this path.
            If intSw <> 1 Then
                intT2chk = intFlg

                '//Add From Here 2002/07/30
                gcmd.CommandText = "select * from tblEstimateNew  order by SeqNumber"
                gdbRD = gcmd.ExecuteReader
                If gdbRD.HasRows = False Then
                Else

                    Do While gdbRD.Read = True

                        intHit = 0

                        ' Works like the first path's BaseName merge, with two differences:
                        ' matched rows are marked Plan 1 and RoomIDSub -1, and the switch check
                        ' excludes any IsSW item whatever its Syu.
                        For intJ = intT2chk To intFlg

                            If Trim(H_D.hinmei(intJ)) = Trim(gdbRD.Item("BaseName")) Then

                                intSanshyo = 0
                                If gintSwFlg = 1 Then
                                    intKikiFlg_N = GetKikiFlg_N(gdbRD.Item("Hinban").ToString())
                                    If IsSW(intKikiFlg_N) = 1 Then
                                        intSanshyo = 1
                                    End If
                                End If

                                intEstimate = GetNoEstimate(gdbRD.Item("Hinban").ToString())
                                If intEstimate = 1 Then
                                    intSanshyo = 1
                                End If

                                If intSanshyo = 0 Then

                                    H_D.bangou(intJ) = gdbRD.Item("SeqNumber")        '//並び順
                                    H_D.hinmei(intJ) = gdbRD.Item("BaseName")        '//品名
                                    H_D.Hinban(intJ) = gdbRD.Item("Hinban")         '//品番
                                    H_D.suryou(intJ) = 1        '//数量

                                    '*******************************************************************
                                    '* tblBuzai_N 台帳登録品の単価取得
                                    '* 単価３：データーベース（ローカル）に自分が使った同じ品番があるか？
                                    '* 単価４：上記単価で　時間給　（品番　１０３　－　接続アダプタ）
                                    '*******************************************************************
                                    dblTanka = GetTanka(gdbRD.Item("Hinban"))

                                    If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                        H_D.Kingaku(intJ) = H_D.Kingaku(intJ) + (CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu"))) '//金額 
                                    Else
                                        If dblTanka = 0 And gintTanka3_NG = 1 Then
                                            H_D.Kingaku(intJ) = H_D.Kingaku(intJ) + (CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu"))) '//金額 
                                        Else
                                            H_D.Kingaku(intJ) = H_D.Kingaku(intJ) + CalcTaskPrice(gdbRD.Item("Kingaku")) '//金額 
                                        End If
                                    End If
                                    H_D.Plan(intJ) = 1        '//見積書
                                    ' RoomIDSub -1 tags lines that came from tblEstimateNew.
                                    H_D.RoomIDSub(intJ) = -1         '//ダミー値　いらないかも -1={tblEstimateNew}
                                End If

                                intHit = 1
                                Exit For
                            End If
                        Next

                        If intHit = 0 Then
                            intEstimate = GetNoEstimate(gdbRD.Item("Hinban").ToString())
                            If intEstimate = 1 Then
                            Else
                                H_D.bangou(intFlg) = gdbRD.Item("SeqNumber")        '//並び順
                                H_D.hinmei(intFlg) = gdbRD.Item("BaseName")        '//品名
                                H_D.Hinban(intFlg) = gdbRD.Item("Hinban")         '//品番
                                H_D.suryou(intFlg) = 1        '//数量

                                '*******************************************************************
                                '* tblBuzai_N 台帳登録品の単価取得
                                '* 単価３：データーベース（ローカル）に自分が使った同じ品番があるか？
                                '* 単価４：上記単価で　時間給　（品番　１０３　－　接続アダプタ）
                                '*******************************************************************
                                dblTanka = GetTanka(gdbRD.Item("Hinban"))

                                If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                    H_D.Kingaku(intFlg) = CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu")) '//金額 
                                Else
                                    If dblTanka = 0 And gintTanka3_NG = 1 Then
                                        H_D.Kingaku(intFlg) = CalcTaskPrice(dblTanka) * CIntSafty(gdbRD.Item("Daisu")) '//金額 
                                    Else
                                        H_D.Kingaku(intFlg) = CalcTaskPrice(gdbRD.Item("Kingaku")) '//金額 
                                    End If
                                End If
                                H_D.Plan(intFlg) = 1        '//見積書
                                H_D.RoomIDSub(intFlg) = -1
                                Dim i2 As Short
                                i2 = 99
                                intJ = 0
                                Do
                                    If strFloorName(intJ) = Trim(gdbRD.Item("Floor").ToString()) Then
                                        i2 = intJ + 1
                                        Exit Do
                                    End If
                                    intJ = intJ + 1
                                Loop Until intJ > 8

                                ' An unmatched floor gives FloorID 10 and EstimateFlg 600 +
                                ' SeqNumber. A floor named "追加部材" then changes it to 750 when
                                ' PAC_Flg is 1, or to 650 when PAC_Flg is 0; any other PAC_Flg
                                ' keeps 600 + SeqNumber.
                                If i2 = 99 Then
                                    H_D.FloorID(intFlg) = 10
                                    H_D.EstimateFlg(intFlg) = 600 + gdbRD.Item("SeqNumber")
                                    If Trim(gdbRD.Item("Floor").ToString()) = "追加部材" Then

                                        strWk = gdbRD.Item("PAC_Flg").ToString()
                                        If CIntSafty(strWk) = 1 Then
                                            H_D.EstimateFlg(intFlg) = 750
                                        Else

                                            strWk = gdbRD.Item("PAC_Flg").ToString()
                                            If CIntSafty(strWk) = 0 Then
                                                H_D.EstimateFlg(intFlg) = 650
                                            End If

                                        End If
                                    End If
                                Else
                                    H_D.FloorID(intFlg) = i2
                                    H_D.EstimateFlg(intFlg) = getEstimateFlg(gdbRD.Item("Hinban").ToString)
                                End If
                                intFlg = intFlg + 1
                                intKumikyo = intFlg + 1
                                '//2018/11 組込用にもう一つスペースを空けておく

                            End If
                        End If
                    Loop
                End If
            End If

            gdbRD.Close()

            '金額計算（123％つけた後に計算する）      
            For i = intKumikyo To UBound(H_D.bangou) - 1
                intTotal = 0
                dblKingaku = CalcTaskPrice(H_D.Kingaku(i))
                intHinbanNum = H_D.suryou(i)
                intTotal = CLngSafty(dblKingaku * intHinbanNum)

                ' There is no KikiType filter here; parts are matched by RoomIDSub inside the
                ' loop, and Out_Flg 1 rows are skipped.
                gcmd.CommandText = "select * from tblBuzai  WHERE RoomID=" & CIntSafty(H_D.bangou(i)) '//SQL文
                gdbRD = gcmd.ExecuteReader
                If gdbRD.HasRows = False Then
                Else
                    intRecCnt = 0
                    Do While gdbRD.Read = True
                        If CIntSafty(gdbRD.Item("RoomIDSub")) = CIntSafty(H_D.RoomIDSub(i)) Then
                            If CIntSafty(gdbRD.Item("Out_Flg").ToString()) = 1 Then
                            Else
                                varTanka = gdbRD.Item("Tanka")
                                dblKingaku = CalcTaskPrice(varTanka)
                                dblTanka = GetTanka(gdbRD.Item("HinbanB"))        '//HinbanB = HinbanならやらないＳＱＬ
                                If dblTanka > 0 And dblTanka <> gdbRD.Item("Tanka") Then
                                    dblKingaku = CalcTaskPrice(dblTanka)
                                End If
                                If dblTanka = 0 And gintTanka3_NG = 1 Then
                                    dblKingaku = CalcTaskPrice(dblTanka)
                                End If
                                intHinbanNum = gdbRD.Item("Daisu")
                                intTotal = intTotal + CLngSafty(dblKingaku * intHinbanNum)
                                intRecCnt = intRecCnt + 1
                            End If
                        End If
                    Loop
                End If
                gdbRD.Close()

                ' A slot with no tblBuzai rows keeps only its scaled amount times its quantity, so
                ' an empty slot with quantity 0 ends at 0.
                H_D.Kingaku(i) = intTotal

            Next i

            ' goukei uses the same 0 to UBound - 1 range, and this intTotal is also the value the
            ' tblKenmei update writes.
            intTotal = 0
            For i = 0 To UBound(H_D.bangou) - 1
                intTotal = intTotal + H_D.Kingaku(i)
            Next i
            H_D.goukei = intTotal

        End If

        ' The total is written back to tblKenmei for the current KanriNo. The row is looked up
        ' first so that the update runs only when it exists.
        Call OpenBukkenDB()

        gcmdKen.CommandText = "select * from tblKenmei WHERE KanriNo=?"
        gcmdKen.Parameters.Clear()
        gcmdKen.Parameters.AddWithValue("@KanriNo", Trim(L_W.KanriNo))
        gdbRD = gcmdKen.ExecuteReader
        blnHasRows = gdbRD.HasRows
        gdbRD.Close()

        If blnHasRows Then
            ' The KanriNo parameter added above is still attached, so the same trimmed KanriNo
            ' binds to this UPDATE's placeholder; clearing the parameters must wait until after
            ' this call.
            gcmdKen.CommandText = "UPDATE tblKenmei SET Estimate=" & intTotal & " WHERE KanriNo=?"
            gcmdKen.ExecuteNonQuery()
        End If
        gcmdKen.Parameters.Clear()

        ' The tblKenmei connection is closed if it is still open.
        If gcnKenmeiDatabase.State = ConnectionState.Open Then
            gcnKenmeiDatabase.Close()
        End If

        Get_HyousiData = True

        Exit Function

L2:

        ' If ErrMsg returns True, execution resumes after the failing statement with error
        ' handling switched off, so a later error reaches the caller. Otherwise the function ends
        ' without setting its result.
        If ErrMsg(Err.Number, "Get_HyousiData") Then
            On Error GoTo 0
            Resume Next
        End If
        On Error GoTo 0

    End Function

End Module
