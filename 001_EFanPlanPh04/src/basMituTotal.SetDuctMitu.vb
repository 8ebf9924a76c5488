Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module basMituTotal

    Public gdbRDHead As OleDb.OleDbDataReader     '見積表紙（tbl_FORM・tbl_Head・tbl_Bikou）の読込み用

    '価格改定の比較フラグ（1:当時の価格を読むが、再計算後の金額はマスタの価格でも計算する）
    Public gintRevision_HikakuFlg As Short

    ''' <summary>
    ''' CalcTaskPrice multiplies a price by this value and divides by 100, so in task mode a price
    ''' of 1000 becomes 1230.
    ''' </summary>
    Private Const mcintTaskRate As Short = 123      'タスクモードの金額（％）

    '***********************************************************************
    '*  Program     MstHead_Chk
    '*  Description マスタDBがOpenされているかチェック（閉じていれば開く）
    '***********************************************************************
    Public Sub MstHead_Chk()
        ' Only a Closed connection is reopened and an open one is reused, so calling this before
        ' each master query opens the database at most once while it stays open.
        If gcnMstDatabase.State = ConnectionState.Closed Then
            Call OpenMstDB()
        End If
    End Sub

    '***********************************************************************
    '*  Program     DataHead_Chk
    '*  Description 物件DB（ワークのEFanPlan.mdb）がOpenされているかチェック（閉じていれば開く）
    '***********************************************************************
    Public Sub DataHead_Chk()
        If gcnDatabase.State = ConnectionState.Closed Then
            ' The work database is reopened from the current KanriNo and the work folder in the
            ' ini settings, so both must be set before this runs.
            Call OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
        End If
    End Sub

    '***********************************************************************
    '*  Program     CalcTaskPrice
    '*  Description 見積金額の単価（タスクモードの時は123％つけた単価）
    '*  Arguments   I/  vntTanka    単価（DBの値もそのまま受ける）
    '*  Return      円未満を四捨五入した単価
    '***********************************************************************
    Public Function CalcTaskPrice(ByVal vntTanka As Object) As Integer
        Dim decTanka As Decimal

        ' DBNull and Nothing both count as a price of 0. IsDBNull is false for Nothing, so the Is
        ' Nothing test is the one that catches it.
        If IsDBNull(vntTanka) Or vntTanka Is Nothing Then
            decTanka = 0
        Else
            ' Any other value is read through its text form, so a number and a numeric string from
            ' the database give the same result.
            decTanka = CDecSafty(vntTanka.ToString)
        End If

        If gIni.intTASKMode <> 0 Then
            ' Decimal keeps the 23 percent surcharge exact before rounding. For example, 999
            ' becomes 1228.77.
            decTanka = decTanka * mcintTaskRate / 100
        End If

        ' fRound then brings the value to whole yen, so the 1228.77 example is returned as 1229.
        CalcTaskPrice = CInt(fRound(decTanka, 0, 0))
    End Function

    '***********************************************************************
    '*  Program     subErrMeassage
    '*  Description エラー表示（Err.Descriptionは省略）
    '*  Arguments   I/  strFuncName 処理名
    '***********************************************************************
    Public Sub subErrMeassage(ByVal strFuncName As String)
        ' Only the error number from Err is shown, under the application title, so this must be
        ' called while Err still holds the error.
        Call MsgBox(strFuncName & " ERR=" & (Err.Number).ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
    End Sub

    '***********************************************************************
    '*  Program     SetDuctMitu
    '*  Description ダクト用部材の見積り（自動計算値）
    '*  Comment     図面のダクト接続データ（tblConnD）からダクト種類・口径ごとの必要長さを集計し、
    '*              ダクト品番（tblDuctHin）の組合せ本数を求め（CalcDuctHon）、継手（SetTugite）と共に
    '*              tblBuzaiK の RoomID=310（空調用は311）へ書き込む（frmDuctMitu の OK と同じ）。
    '*              画面は表示しないで、その表を計算に使う。不燃・消音ダクトは一本毎に切り分ける。
    '***********************************************************************
    Public Sub SetDuctMitu()
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim intRow As Short
        Dim intPos As Short
        Dim intCnt As Short
        Dim intHon As Short
        Dim intJoint As Short
        Dim intDsize As Short
        Dim intFYVB As Short
        Dim intZai As Short
        Dim intHoodSw As Short
        Dim intEtcFYVB As Short
        Dim sngDlen As Single
        Dim sngNeed As Single
        Dim sngSet As Single
        Dim lngTanka As Integer
        Dim strCode As String
        Dim strHinmei As String
        Dim strDuctFlg As String
        Dim objList As Object = Nothing
        Dim objListId As Object = Nothing
        Dim tblLen(14) As Single
        Dim tblTanka(14) As Integer
        Dim tblDaiMax(14) As Single
        Dim strHin(14) As String
        Dim intHonSum(14) As Short
        Dim cmdMst As OleDbCommand
        Dim rdMst As OleDbDataReader

        ' Any runtime error below jumps to ErrHandle, where ErrMsg decides whether the run carries
        ' on.
        On Error GoTo ErrHandle

        '表の初期化（必要ダクト長さ・ダクト品番・接続データ）
        frmDuctMitu.InitiailizeControl()
        ' flexWork gets 15 columns and one data row because CalcDuctHon leaves its per-part counts
        ' in row 1, one column per slot of the 15-slot tables below.
        frmDuctMitu.flexWork.Cols.Count = 15
        frmDuctMitu.flexWork.Rows.Count = 2
        frmDuctMitu.lstX0.Items.Clear()
        ' The per-connection lists of every duct kind and diameter position are emptied first, so
        ' lengths from a previous run are not cut again.
        For intRow = 1 To frmDuctMitu.flexNeedLen.Rows.Count - 1
            For intPos = 0 To 7
                If GetTargetobj_lst(Trim(frmDuctMitu.flexNeedLen(intRow, 0)), intPos, objList, objListId) Then
                    objList.Items.Clear()
                    objListId.Items.Clear()
                End If
            Next intPos
        Next intRow
        ' The joint counts per diameter start at zero. The cutting step below adds to them, and
        ' SetTugite later copies them into its N, S and N2 buckets.
        For i = 0 To 7
            tblCon_N(i) = 0
            tblCon_S(i) = 0
            tblCon_N2(i) = 0
        Next i

        '前回の継手・材質の設定（無い時は FY品番・自動、frmDuctMitu の OK で保存した値）
        intFYVB = 0
        intZai = 0
        intHoodSw = 0
        intEtcFYVB = 0
        ' Only the first tblMituSitei row is read. With no row, all four values stay 0 and every
        ' option falls back to its first choice.
        gcmd.CommandText = "select * from tblMituSitei"
        gdbRD = gcmd.ExecuteReader()
        If gdbRD.Read() Then
            intFYVB = CIntSafty(gdbRD.Item("Tugite_FYVB").ToString)
            intZai = CIntSafty(gdbRD.Item("Tugite_Zai").ToString)
            intHoodSw = CIntSafty(gdbRD.Item("Tugite_HoodSw").ToString)
            intEtcFYVB = CIntSafty(gdbRD.Item("etcFYVB").ToString)
        End If
        gdbRD.Close()
        ' Any value other than 1 or 2 selects option 0. For the material, 3 selects optZai_1 and 2
        ' selects optZai_2, which SetTugite turns back into the same numbers.
        frmDuctMitu.optFYVB_0.Checked = (intFYVB <> 1 And intFYVB <> 2)
        frmDuctMitu.optFYVB_1.Checked = (intFYVB = 1)
        frmDuctMitu.optFYVB_2.Checked = (intFYVB = 2)
        frmDuctMitu.optZai_0.Checked = (intZai <> 3 And intZai <> 2)
        frmDuctMitu.optZai_1.Checked = (intZai = 3)
        frmDuctMitu.optZai_2.Checked = (intZai = 2)
        frmDuctMitu.chkHood.Checked = (intHoodSw = 1)
        frmDuctMitu.optetcFYVB_0.Checked = (intEtcFYVB <> 1 And intEtcFYVB <> 2)
        frmDuctMitu.optetcFYVB_1.Checked = (intEtcFYVB = 1)
        frmDuctMitu.optetcFYVB_2.Checked = (intEtcFYVB = 2)

        '----------------------------------------
        ' 必要ダクト長さ（種類×口径）の集計
        '----------------------------------------
        If ReadConnData(frmDuctMitu.flexConnWork) = False Then Exit Sub
        ' Row 0 of flexConnWork is skipped. Each connection row adds its length to the cell for
        ' its duct kind and diameter.
        For i = 1 To frmDuctMitu.flexConnWork.Rows.Count - 1
            strCode = Trim(frmDuctMitu.flexConnWork(i, ConnIndex.Dsyu))
            intDsize = CIntSafty(frmDuctMitu.flexConnWork(i, ConnIndex.Dsize))
            sngDlen = CSngSafty(frmDuctMitu.flexConnWork(i, ConnIndex.Dlen))

            Select Case strCode
                ' X0, Y0 and Z0 are listed once each in lstX0 and skip the length totals, so they
                ' never get duct part numbers or joints.
                Case "X0", "Y0", "Z0"
                    '別途手配品（種類毎に一行）
                    If Not frmDuctMitu.lstX0.Items.Contains(strCode) Then
                        frmDuctMitu.lstX0.Items.Add(strCode)
                    End If
                    Continue For
            End Select

            intPos = GetDuctSizePos(intDsize)
            intRow = frmDuctMitu.flexNeedLen.FindRow(strCode, 1, 0, False, True, False)
            ' A diameter outside the eight columns, a kind not found in flexNeedLen, or a length
            ' of zero or less is skipped. FindRow gives -1 for no match, which the intRow < 1 test
            ' also catches.
            If intPos < 0 Or intRow < 1 Or sngDlen <= 0 Then Continue For

            ' Example: two connections of one kind at φ100, of 2.5 and 1.0, leave 3.5 in column
            ' mcintlen_300 + 5.
            frmDuctMitu.flexNeedLen(intRow, DuctLenTextMatrixIndex.mcintlen_300 + intPos) = CSngSafty(frmDuctMitu.flexNeedLen(intRow, DuctLenTextMatrixIndex.mcintlen_300 + intPos)) + sngDlen
            '不燃・消音ダクトは接続毎の長さ（とその部材ID）を残す
            If GetTargetobj_lst(strCode, intPos, objList, objListId) Then
                objList.Items.Add(sngDlen)
                objListId.Items.Add(CIntSafty(frmDuctMitu.flexConnWork(i, ConnIndex.BuzaiID_1)))
            End If
        Next i

        'ダクト品番の対象フラグ（プラングループ）
        strDuctFlg = ""
        ' Plan group 1 reads the PES database and every other group reads the SP database, as in
        ' the other master lookups.
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        gcmdMstHinAuto.Parameters.Clear()
        ' Only the first row by RecNo is used. Its DuctFlg names a tblDuctHin column that must be
        ' 1 for a part to be offered, and with no row that filter is not added.
        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate WHERE GroupNo=? ORDER BY RecNo"
        gcmdMstHinAuto.Parameters.AddWithValue("@GroupNo", L_W.PlanGroupNo)
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.Read() Then
            strDuctFlg = Trim(gdbRDMstHinAuto.Item("DuctFlg").ToString)
        End If
        gdbRDMstHinAuto.Close()

        '----------------------------------------
        ' ダクト品番の本数（自動計算値）
        '----------------------------------------
        cmdMst = New OleDbCommand
        ' A separate command on the main master connection is used, so the shared commands keep
        ' their own text and readers.
        cmdMst.Connection = gcnMstDatabase
        For intRow = 1 To frmDuctMitu.flexNeedLen.Rows.Count - 1
            strCode = Trim(frmDuctMitu.flexNeedLen(intRow, 0))
            For intPos = 0 To 7
                ' A cell with no needed length is skipped, and its set-length cell is not written.
                sngNeed = CSngSafty(frmDuctMitu.flexNeedLen(intRow, DuctLenTextMatrixIndex.mcintlen_300 + intPos))
                If sngNeed <= 0 Then Continue For
                intDsize = GetDuctSizeFromPos(intPos)

                'この種類・口径のダクト品番と一本の長さ・単価
                intCnt = 0
                cmdMst.Parameters.Clear()
                ' OleDb binds ? parameters by position, so @Syu must be added before @Code
                ' whatever the names.
                cmdMst.CommandText = "select * from tblDuctHin WHERE Syu=? AND Code=?"
                If strDuctFlg <> "" Then
                    cmdMst.CommandText &= " AND " & strDuctFlg & "=1"
                End If
                cmdMst.CommandText &= " Order by Syu,Code,Hinban"
                cmdMst.Parameters.AddWithValue("@Syu", strCode)
                cmdMst.Parameters.AddWithValue("@Code", intDsize)
                rdMst = cmdMst.ExecuteReader()
                Do While rdMst.Read()
                    ' At most 15 part numbers fit the tables. A row with no part number or no
                    ' length is overwritten by the next one, because intCnt only advances for
                    ' usable rows.
                    If intCnt > 14 Then Exit Do
                    strHin(intCnt) = Trim(rdMst.Item("Hinban").ToString)
                    tblLen(intCnt) = CSngSafty(rdMst.Item("Dlen").ToString)
                    If strHin(intCnt) <> "" And tblLen(intCnt) > 0 Then
                        intCnt = intCnt + 1
                    End If
                Loop
                rdMst.Close()
                cmdMst.Parameters.Clear()
                ' With no usable part, the cell is left as it is: no list rows and no set length
                ' are written.
                If intCnt = 0 Then Continue For

                ' Counts for all 15 slots are cleared, but prices are fetched only for the parts
                ' that were found.
                For k = 0 To 14
                    intHonSum(k) = 0
                    If k < intCnt Then
                        tblTanka(k) = GetTanka(strHin(k))
                    End If
                Next k
                ' AndAlso keeps objList from being read when GetTargetobj_lst returns False.
                If GetTargetobj_lst(strCode, intPos, objList, objListId) AndAlso objList.Items.Count > 0 Then
                    '接続毎に切り分け、一本の途中の継手を数える
                    intJoint = 0
                    For j = 0 To objList.Items.Count - 1
                        sngDlen = CSngSafty(objList.Items(j).ToString)
                        For k = 0 To intCnt - 1
                            ' -Int(-x) rounds up, so each part's limit is enough pieces to cover
                            ' the length on its own. Example: 3.5 with 2.0 pieces gives 2.
                            tblDaiMax(k) = -Int(-sngDlen / tblLen(k))
                        Next k
                        ' CalcDuctHon leaves the chosen count per part in row 1 of flexWork, which
                        ' is read back right after.
                        Call CalcDuctHon(intCnt, sngDlen, 1, tblLen, tblTanka, tblDaiMax, 0)
                        intHon = 0
                        For k = 0 To intCnt - 1
                            intHonSum(k) = intHonSum(k) + CIntSafty(frmDuctMitu.flexWork(1, k))
                            intHon = intHon + CIntSafty(frmDuctMitu.flexWork(1, k))
                        Next k
                        ' Pieces within one connection are joined end to end, so n pieces need n -
                        ' 1 joints. A connection cut into 3 pieces adds 2.
                        If intHon > 1 Then
                            intJoint = intJoint + intHon - 1
                        End If
                    Next j
                    ' N2 joints go to tblCon_N2, other kinds starting with N go to tblCon_N, and
                    ' all others go to tblCon_S, at the index GetDuctConPos gives for the
                    ' diameter.
                    If strCode = "N2" Then
                        tblCon_N2(GetDuctConPos(intDsize)) = tblCon_N2(GetDuctConPos(intDsize)) + intJoint
                    ElseIf Left(strCode, 1) = "N" Then
                        tblCon_N(GetDuctConPos(intDsize)) = tblCon_N(GetDuctConPos(intDsize)) + intJoint
                    Else
                        tblCon_S(GetDuctConPos(intDsize)) = tblCon_S(GetDuctConPos(intDsize)) + intJoint
                    End If
                Else
                    '必要長さの合計を組合せる
                    sngDlen = sngNeed
                    For k = 0 To intCnt - 1
                        tblDaiMax(k) = -Int(-sngDlen / tblLen(k))
                    Next k
                    Call CalcDuctHon(intCnt, sngDlen, 1, tblLen, tblTanka, tblDaiMax, 0)
                    For k = 0 To intCnt - 1
                        intHonSum(k) = CIntSafty(frmDuctMitu.flexWork(1, k))
                    Next k
                End If

                'ダクト品番の行（自動計算値と修正入力値）
                sngSet = 0
                For k = 0 To intCnt - 1
                    If intHonSum(k) > 0 Then
                        strHinmei = SetHinmei(strHin(k))
                        ' When SetHinmei gives no name, the kind's name from column 1 of
                        ' flexNeedLen is used.
                        If strHinmei = "" Then strHinmei = Trim(frmDuctMitu.flexNeedLen(intRow, 1))
                        lngTanka = tblTanka(k)
                        ' Dai and Dai3 start equal, as do the two amounts. SetTugite is called
                        ' with 1 below, so it reads Dai3.
                        With frmDuctMitu.flexDuctList
                            .Rows.Count = .Rows.Count + 1
                            j = .Rows.Count - 1
                            .Item(j, DuctListTextMatrixIndex.mcintList_Code) = strCode
                            .Item(j, DuctListTextMatrixIndex.mcintList_hinban) = strHin(k)
                            .Item(j, DuctListTextMatrixIndex.mcintList_Hinmei) = strHinmei
                            .Item(j, DuctListTextMatrixIndex.mcintList_Tanka) = lngTanka
                            .Item(j, DuctListTextMatrixIndex.mcintList_Len) = tblLen(k)
                            .Item(j, DuctListTextMatrixIndex.mcintList_Dpos) = intDsize
                            .Item(j, DuctListTextMatrixIndex.mcintList_Dai) = intHonSum(k)
                            .Item(j, DuctListTextMatrixIndex.mcintList_Kingaku) = lngTanka * intHonSum(k)
                            .Item(j, DuctListTextMatrixIndex.mcintList_Dai3) = intHonSum(k)
                            .Item(j, DuctListTextMatrixIndex.mcintList_Kingaku3) = lngTanka * intHonSum(k)
                        End With
                        ' Example: two 2.0 pieces and one 1.0 piece give a set length of 5.0.
                        sngSet = sngSet + tblLen(k) * intHonSum(k)
                    End If
                Next k

                '設定ダクト長さ（必要長さに足りない時はピンク）
                frmDuctMitu.flexNeedLen(intRow, DuctLenTextMatrixIndex.mcintLen_S300 + intPos) = sngSet
                ' A set length below the need is marked pink; otherwise the cell is cyan.
                If sngNeed > sngSet Then
                    frmDuctMitu.flexNeedLen.SetCellStyle(intRow, DuctLenTextMatrixIndex.mcintLen_S300 + intPos, "PinkStyle")
                Else
                    frmDuctMitu.flexNeedLen.SetCellStyle(intRow, DuctLenTextMatrixIndex.mcintLen_S300 + intPos, "CyanStyle")
                End If
            Next intPos
        Next intRow

        '継手（ダクト品番の行の後ろに追加）と金額
        intLEnd = frmDuctMitu.flexDuctList.Rows.Count - 1
        ' intLEnd was taken just before this call, so SetTugite treats every row up to here as a
        ' piece row and counts its Dai3 column.
        Call SetTugite(1)

        'tblBuzaiK へ書き込む
        frmDuctMitu.cmdOK_Click(frmDuctMitu.cmdOK, New System.EventArgs())
        ' Exit Sub keeps a normal run from falling into ErrHandle.
        Exit Sub

ErrHandle:
        ' When ErrMsg returns True, the run carries on at the statement after the one that failed;
        ' otherwise the sub ends here.
        If ErrMsg(Err.Number, "SetDuctMitu") Then
            On Error GoTo 0
            Resume Next
        End If
        On Error GoTo 0
    End Sub

    'ダクト口径 → 必要ダクト長さの列位置（φ300:0 ～ φ50:7、無い口径は-1）
    Private Function GetDuctSizePos(ByVal intDsize As Short) As Short
        ' Position 0 is φ300 and position 7 is φ50, the same order GetDuctSizeFromPos reads back.
        Select Case intDsize
            Case 300 : GetDuctSizePos = 0
            Case 250 : GetDuctSizePos = 1
            Case 200 : GetDuctSizePos = 2
            Case 150 : GetDuctSizePos = 3
            Case 125 : GetDuctSizePos = 4
            Case 100 : GetDuctSizePos = 5
            Case 75 : GetDuctSizePos = 6
            Case 50 : GetDuctSizePos = 7
            Case Else : GetDuctSizePos = -1
        End Select
    End Function

    '必要ダクト長さの列位置 → ダクト口径
    Private Function GetDuctSizeFromPos(ByVal intPos As Short) As Short
        ' intPos must be 0 to 7. The callers here only pass loop values in that range.
        Dim intSize() As Short = {300, 250, 200, 150, 125, 100, 75, 50}
        GetDuctSizeFromPos = intSize(intPos)
    End Function

    'ダクト口径 → 接続数（tblCon_N・tblCon_S・tblCon_N2）の位置（φ150,125,100,50,75,200,250,300 の順）
    Private Function GetDuctConPos(ByVal intDsize As Short) As Short
        ' This order differs from the length columns: φ150 is 0 and φ300 is 7. Any diameter not
        ' listed also lands on 7 with φ300. SetTugite reads the tblCon arrays in this same order.
        Select Case intDsize
            Case 150 : GetDuctConPos = 0
            Case 125 : GetDuctConPos = 1
            Case 100 : GetDuctConPos = 2
            Case 50 : GetDuctConPos = 3
            Case 75 : GetDuctConPos = 4
            Case 200 : GetDuctConPos = 5
            Case 250 : GetDuctConPos = 6
            Case Else : GetDuctConPos = 7
        End Select
    End Function

End Module
