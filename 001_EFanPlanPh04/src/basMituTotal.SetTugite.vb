Option Strict Off
Option Explicit On
Partial Module basMituTotal

    ''' <summary>
    ''' Adds or updates the joint rows of the duct estimate. Pieces are counted per group bucket and
    ''' diameter, and one joint is taken off each bucket. A part number is then looked up per bucket
    ''' or per total, and each found part gets a row whose quantity is raised by the count. intMode
    ''' picks the column that is counted: 0 reads Dai, any other value reads Dai3. When optFYVB_2 is
    ''' checked the counts and the flag are still worked out, but no joint row is written; CalcDuctKin
    ''' still totals the rows left.
    ''' </summary>
    Public Sub SetTugite(ByVal intMode As Short)
        '@@@20140714
        '露出(50～100)→露出
        'グラスウール(→W面)

        Dim i As Short = 0
        ' L_K is the diameter of the block being priced. It goes into the duct filter of the query
        ' and into column 5 of the row.
        Dim L_K As Short
        ' L_I is the FYVB value taken from the FYVB options: 0 or 1, or -1 when no lookup runs.
        Dim L_I As Short
        ' L_J is the other FYVB value, used only for the retry when the L_I query finds no part.
        Dim L_J As Short
        ' rw is the grid row a joint part is written to, either found by FindRow or newly
        ' appended.
        Dim rw As Short
        ' g is the result of FindRow, -1 when the part number is not yet in column 1.
        Dim g As Short
        Dim intTS As Short
        ' intZi is the material code from the material options: 0, 2 or 3.
        Dim intZi As Short
        ' idx is the bucket that a piece row's group title maps to: 0 to 8, or 11 for a title not
        ' listed.
        Dim idx As Short = 0
        ' sngSuryo holds a whole count as a Short, so its range ends at 32767.
        Dim sngSuryo As Short = 0 'Single
        Dim lngTanka As Integer
        ' strTrue is the group column name that Case 0 requires to be 1 in tbl_Tugite.
        Dim strTrue As String
        ' strRec receives the parts of column 0 split at "-".
        Dim strRec() As String = New String() {}
        Dim strGName As String = "" 'm/20140704
        ' intTS is the bucket for D25 to D30. That bucket is looked up in tbl_Tugite_PAC instead
        ' of tbl_Tugite and is left out of the totals in bucket 9.
        intTS = 8
        ' s is the part number found by the current lookup, and is empty when none is found.
        Dim s As String
        Dim strTugiteFlg As String
        Dim strTitle As String 'm/20140704

        ' Every bucket, including the totals in index 9, must start at zero. Bucket 9 is only ever
        ' added to, so a leftover value would carry into this quote.
        For i = 0 To 9
            ' These count arrays are not declared in this method, so they keep their values
            ' between calls. Each needs at least ten elements for indexes 0 to 9.
            intT50(i) = 0
            intT100(i) = 0
            intT125(i) = 0
            intT150(i) = 0
            intT75(i) = 0
            intT200(i) = 0
            intT250(i) = 0
            intT300(i) = 0
        Next i

        ' Rows past intLEnd are the joint rows this method appends. Cutting the grid back to
        ' intLEnd + 1 rows drops those left by an earlier run, so a rerun starts from the piece
        ' rows and does not add to old joint rows. The cut happens even when optFYVB_2 later stops
        ' new rows being written.
        frmDuctMitu.flexDuctList.Rows.Count = intLEnd + 1
        ' Rows 1 to intLEnd are the piece rows, and row 0 is not read. SetDuctMitu sets intLEnd to
        ' the last row just before it calls this, so every piece row it wrote is counted.
        For i = 1 To intLEnd
            If intMode = 0 Then
                ' SetDuctMitu writes Dai and Dai3 with the same count, so for its rows either mode
                ' gives the same totals.
                sngSuryo = CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dai)) '@@@20140714
            Else
                sngSuryo = CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dai3)) '@@@20140714
            End If

            ' Only rows with a positive count are read further, so blank or zero rows never need a
            ' group name in column 0.
            If sngSuryo > 0 Then
                ' The group title is the text before the first "-" in column 0; with no "-", the
                ' whole cell is the title. Example: "N12-3" gives "N12".
                strGName = frmDuctMitu.flexDuctList(i, 0)
                strRec = strGName.Split("-"c)
                ' Only the title decides the bucket; the text after the first "-" is ignored.
                strTitle = strRec(0)
                ' Buckets are 0 = D, 1 = N, 2 = H, 3 = F and 4 = S. N2 goes to 5, D2 to 6, F2 to
                ' 7, and D25 to D30 to 8 (intTS). Bucket 9 holds totals and is never chosen here,
                ' and 10 is never used. A title not listed gets 11 and is skipped, so a new group
                ' title must be added here or its pieces get no joints.
                Select Case strTitle '@@@20140715ここから
                    Case "D0", "D1", "D3", "D4" : idx = 0
                    Case "D2" : idx = 6
                    Case "D5", "D6", "D7", "D8", "D9", "D10", "D11", "D12", "D13", "D14", "D15" : idx = 0
                    Case "N0", "N1", "N3", "N4" : idx = 1
                    Case "N5", "N6", "N7", "N8", "N9", "N10", "N11", "N12", "N13", "N14", "N15" : idx = 1
                    Case "H0", "H1", "H2", "H3", "H4", "H5", "H6", "H7", "H8", "H9", "H10", "H11", "H12", "H13", "H14", "H15" : idx = 2
                    Case "F0", "F1", "F3" : idx = 3 '20140704
                    ' F2 is kept apart from the other F titles in bucket 7, as D2 is in bucket 6.
                    ' In Case 0 both still use their letter's group column, so they can resolve to
                    ' the same part as bucket 3 or 0.
                    Case "F2" : idx = 7
                    Case "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "F13", "F14", "F15" : idx = 3
                    Case "S0", "S1" : idx = 4
                    Case "S2", "S3", "S4", "S5", "S6", "S7", "S8", "S9", "S10", "S11", "S12", "S13", "S14", "S15" : idx = 4
                    Case "N2" : idx = 5
                    Case "D16", "D17", "D18", "D19", "D20", "D21", "D22", "D23", "D24" : idx = 0
                    ' D25 to D30 land in intTS, so their joints always come from tbl_Tugite_PAC
                    ' and never from the group or material filters.
                    Case "D25", "D26", "D27", "D28", "D29", "D30" : idx = 8
                    Case "N16", "N17", "N18", "N19", "N20", "N21", "N22", "N23", "N24", "N25", "N26", "N27", "N28", "N29", "N30" : idx = 1
                    Case "N31", "N32", "N33", "N34", "N35", "N36", "N37", "N38", "N39", "N40" : idx = 1
                    Case "N41", "N42", "N43", "N44", "N45", "N46", "N47", "N48", "N49", "N50" : idx = 1
                    Case "H16", "H17", "H18", "H19", "H20", "H21", "H22", "H23", "H24", "H25", "H26", "H27", "H28", "H29", "H30" : idx = 2
                    Case "F16", "F17", "F18", "F19", "F20", "F21", "F22", "F23", "F24", "F25", "F26", "F27", "F28", "F29", "F30" : idx = 3
                    Case "S16", "S17", "S18", "S19", "S20", "S21", "S22", "S23", "S24", "S25", "S26", "S27", "S28", "S29", "S30" : idx = 4
                    ' A title such as D31 or N51 falls here and adds nothing.
                    Case Else : idx = 11
                End Select '@@@20140715ここまで
                If idx < 11 Then
                    ' Only the diameters 50, 75, 100, 125, 150, 200, 250 and 300 are counted. A
                    ' row with any other value in Dpos adds nothing.
                    If CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 50 Then '@@@20140714
                        ' Example: a D1 row at φ50 with 3 pieces adds 3 to intT50(0).
                        intT50(idx) += sngSuryo
                    ElseIf CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 100 Then
                        intT100(idx) += sngSuryo
                    ElseIf CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 125 Then
                        intT125(idx) += sngSuryo
                    ElseIf CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 150 Then
                        intT150(idx) += sngSuryo
                    ElseIf CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 75 Then
                        intT75(idx) += sngSuryo
                    ElseIf CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 200 Then
                        intT200(idx) += sngSuryo
                    ElseIf CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 250 Then
                        intT250(idx) += sngSuryo
                    ElseIf CIntSafty(frmDuctMitu.flexDuctList(i, DuctListTextMatrixIndex.mcintList_Dpos)) = 300 Then
                        intT300(idx) += sngSuryo
                    End If
                End If '20140704ここまで
            End If

        Next i

        ' A run of n pieces needs n - 1 joints, so one is taken off each bucket that has pieces.
        ' Example at φ100: D1 with 2 pieces and D3 with 3 pieces give intT100(0) = 5, so 4 joints,
        ' and D2 with 2 pieces in bucket 6 gives 1 more, 5 in all. The same 7 pieces in one bucket
        ' would give 6, so the bucket a title maps to changes the result. Bucket 9 is not touched
        ' here and is still zero.
        For i = 0 To 8
            If intT50(i) > 0 Then intT50(i) -= 1
            If intT100(i) > 0 Then intT100(i) -= 1
            If intT125(i) > 0 Then intT125(i) -= 1
            If intT150(i) > 0 Then intT150(i) -= 1
            If intT75(i) > 0 Then intT75(i) -= 1
            If intT200(i) > 0 Then intT200(i) -= 1
            If intT250(i) > 0 Then intT250(i) -= 1
            If intT300(i) > 0 Then intT300(i) -= 1
        Next i
        ' Buckets 1, 4 and 5 are replaced outright by tblCon_N, tblCon_S and tblCon_N2, so the N,
        ' S and N2 pieces counted above never reach the joint count. Each tblCon array holds
        ' diameters 150, 125, 100, 50, 75, 200, 250, 300 at indexes 0 to 7. This must stay after
        ' the subtraction, or these values would lose one.
        intT150(1) = tblCon_N(0) : intT125(1) = tblCon_N(1) : intT100(1) = tblCon_N(2) : intT50(1) = tblCon_N(3) : intT75(1) = tblCon_N(4) : intT200(1) = tblCon_N(5) : intT250(1) = tblCon_N(6) : intT300(1) = tblCon_N(7)
        ' Bucket 4 takes tblCon_S, the joints SetDuctMitu counted inside cut connections of kinds
        ' not starting with N.
        intT150(4) = tblCon_S(0) : intT125(4) = tblCon_S(1) : intT100(4) = tblCon_S(2) : intT50(4) = tblCon_S(3) : intT75(4) = tblCon_S(4) : intT200(4) = tblCon_S(5) : intT250(4) = tblCon_S(6) : intT300(4) = tblCon_S(7)
        ' Bucket 5 takes tblCon_N2, the joints SetDuctMitu counted inside cut N2 connections.
        intT150(5) = tblCon_N2(0) : intT125(5) = tblCon_N2(1) : intT100(5) = tblCon_N2(2) : intT50(5) = tblCon_N2(3) : intT75(5) = tblCon_N2(4) : intT200(5) = tblCon_N2(5) : intT250(5) = tblCon_N2(6) : intT300(5) = tblCon_N2(7) '20140708

        ' Bucket 9 gets the sum of buckets 0 to 8 per diameter, except intTS; buckets at zero or
        ' below add nothing. The Case 2, 3 branch prices these totals, and the PAC bucket is
        ' priced there on its own. Example: at φ100, 4 in bucket 0, 1 in bucket 6 and 2 from
        ' tblCon_N(2), with nothing else, give intT100(9) = 7.
        For i = 0 To 8
            If i = intTS Then
            Else
                If intT50(i) > 0 Then intT50(9) += intT50(i)
                If intT100(i) > 0 Then intT100(9) += intT100(i)
                If intT125(i) > 0 Then intT125(9) += intT125(i)
                If intT150(i) > 0 Then intT150(9) += intT150(i)
                If intT75(i) > 0 Then intT75(9) += intT75(i)
                If intT200(i) > 0 Then intT200(9) += intT200(i)
                If intT250(i) > 0 Then intT250(9) += intT250(i)
                If intT300(i) > 0 Then intT300(9) += intT300(i)
            End If
        Next i

        ' strTugiteFlg holds a column name of tbl_Tugite, and every tbl_Tugite query below adds
        ' that column "=1". The value read for group 1 from the PES database is the default.
        strTugiteFlg = ""
        ' The group 1 lookup always uses the PES database, whatever the plan group.
        gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate  WHERE GroupNo=1 ORDER BY RecNo"
        ' Only the first row by RecNo is used.
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        ' Jumping to the label still closes the reader before gcmdMstHinAuto runs again.
        If gdbRDMstHinAuto.HasRows = False Then GoTo ExitTwoSet
        ' The loop reads one row and leaves, so strTugiteFlg comes from the first row only.
        Do While gdbRDMstHinAuto.Read
            strTugiteFlg = gdbRDMstHinAuto.Item("TugiteFlg").ToString
            Exit Do
        Loop
ExitTwoSet:
        gdbRDMstHinAuto.Close()
        ' Group 1 has already been read from the PES database, so the second lookup is skipped.
        If L_W.PlanGroupNo = 1 Then GoTo PESOnly

        ' For any other plan group, the SP database value replaces the default. When that group
        ' has no row, the group-1 value stays.
        gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate  WHERE GroupNo=" & L_W.PlanGroupNo & " ORDER BY RecNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        If gdbRDMstHinAuto.HasRows = False Then GoTo ExitFullSet
        Do While gdbRDMstHinAuto.Read
            strTugiteFlg = gdbRDMstHinAuto.Item("TugiteFlg").ToString
            Exit Do
        Loop
ExitFullSet:
        gdbRDMstHinAuto.Close()
PESOnly:

        ' Every working value is reset before the options are read, so L_I stays 0 when no FYVB
        ' option is checked.
        L_I = 0
        L_J = 0
        intZi = 0
        s = ""
        rw = 0
        lngTanka = 0
        L_K = 0
        strTrue = ""
        L_I = 0
        intZi = 0
        ' L_I is the FYVB value used in every tbl_Tugite query. optFYVB_2 sets -1, which skips the
        ' lookups and the writing of rows below.
        If frmDuctMitu.optFYVB_0.Checked Then L_I = 0
        If frmDuctMitu.optFYVB_1.Checked Then L_I = 1
        If frmDuctMitu.optFYVB_2.Checked Then
            L_I = -1
        Else
            ' intZi is written into the Zaisitu filter of the Case 2, 3 queries: optZai_1 gives 3
            ' and optZai_2 gives 2. With no material option checked, intZi stays 0 and the
            ' per-group lookup runs.
            If frmDuctMitu.optZai_0.Checked Then intZi = 0
            If frmDuctMitu.optZai_1.Checked Then intZi = 3
            If frmDuctMitu.optZai_2.Checked Then intZi = 2
            ' g is cleared before any FindRow, and each block sets it again before it is used.
            g = 0
            ' Case 0 looks up one part per bucket and diameter using a group column. Case 2, 3
            ' looks up one part per diameter for the bucket 9 totals and ignores the groups.
            Select Case intZi
                ' With intZi 0, each of buckets 0 to 8 is priced on its own per diameter, and that
                ' includes the PAC bucket.
                Case 0
                    ' Rows come out bucket by bucket, and within a bucket in the order 50, 100,
                    ' 125, 150, 75, 200, 250, 300, unless FindRow reuses an earlier row.
                    For i = 0 To 8
                        ' strTrue is the group column that must be 1 in tbl_Tugite. Buckets 0 and
                        ' 6 use DuctCode_D, 1 and 5 use DuctCode_N, 2 uses DuctCode_H, 3 and 7 use
                        ' DuctCode_F, and 4 uses DuctCode_S. Bucket 8 sets it but goes to
                        ' tbl_Tugite_PAC, which does not use it.
                        Select Case i
                            Case 0
                                strTrue = "DuctCode_D"
                            Case 1
                                strTrue = "DuctCode_N"
                            Case 2
                                strTrue = "DuctCode_H"
                            Case 3
                                strTrue = "DuctCode_F"
                            Case 4
                                strTrue = "DuctCode_S"
                            Case 5
                                strTrue = "DuctCode_N"
                            Case 6
                                strTrue = "DuctCode_D"
                            Case 7
                                strTrue = "DuctCode_F"
                            Case 8
                                strTrue = "DuctCode_D"
                        End Select

                        ' Each diameter block below follows the same steps. Only L_K, the count
                        ' array, the code in column 0 and the label differ. A change to one block
                        ' has to be made in all eight here and in the Case 2, 3 blocks.
                        If intT50(i) > 0 Then
                            ' s is cleared so that a part found by the previous block is not
                            ' written again when this lookup finds none.
                            s = ""
                            L_K = 50
                            ' The PAC query filters on duct only; strTrue, FYVB and strTugiteFlg
                            ' do not apply to bucket intTS.
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                ' Example: bucket 0 with L_I 1 gives WHERE duct=50 AND
                                ' DuctCode_D=1 AND FYVB=1 AND the TugiteFlg column =1, ordered by
                                ' PN_Tugite.
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            ' gcmdMst is reused for every lookup, so each reader is closed before
                            ' the next ExecuteReader on it.
                            gdbRDMst = gcmdMst.ExecuteReader
                            ' Only the first row is taken. The ORDER BY makes it the lowest
                            ' PN_Tugite, so with several matches the pick does not depend on table
                            ' order.
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            ' When no part matches the chosen FYVB, the lookup is retried with the
                            ' other one. L_I is only 0 or 1 here, so L_J flips it: 0 gives 1, 1
                            ' gives 0. For intTS the retry runs the same PAC query again, so an
                            ' empty PAC lookup stays empty.
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            ' When neither query finds a part, no row is written and these joints
                            ' are left out of the quote.
                            If Not s = "" Then
                                ' Searches column 1 from row 1 for a whole, case-insensitive match
                                ' of the part number, without wrapping; -1 means none. A match is
                                ' reused, so buckets that resolve to the same part number end in
                                ' one row holding both counts. For example, buckets 0, 6 and 8
                                ' share DuctCode_D, but 8 goes to PAC. A piece row at or below
                                ' intLEnd with that part number is also reused, and its columns 0,
                                ' 1, 2, 4 and 5 are overwritten.
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    ' New rows go past intLEnd, which is where the cut at the
                                    ' start and the amount loop at the end expect joint rows.
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    ' Rows.Count - 1 is the index of the row just added, which
                                    ' lies past intLEnd.
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                ' The column 0 code follows the diameter: T0 = 50, T1 = 100, T2 =
                                ' 125, T3 = 150, T4 = 75, T5 = 200, T6 = 250, T7 = 300. The Case
                                ' 2, 3 branch uses the same codes.
                                frmDuctMitu.flexDuctList(rw, 0) = "T0"
                                ' Column 1 is the column FindRow searches, so writing the part
                                ' number here lets a later block with the same part land on this
                                ' row.
                                frmDuctMitu.flexDuctList(rw, 1) = s '@@@20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ50用)"   'm/20140704
                                ' Column 3 is written only for a positive price, or with 0 when
                                ' gintTanka3_NG is 1. Otherwise it keeps what it had: empty on a
                                ' new row, the earlier price on a reused one.
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                ' Column 4 is reset to 0 on every joint row, new or reused.
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                ' Column 5 holds the diameter of the block that last wrote the
                                ' row.
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                ' Column 6 is set to the Dai column plus this count, and column 10
                                ' to the Dai3 column plus the same count. Both get the count
                                ' whatever intMode counted. Example: with Dai at 3 and intT50(i) =
                                ' 2, column 6 becomes 5.
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT50(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT50(i) '@@@20140714
                            End If
                        End If
                        ' Example at φ100: with intT100(0) = 4 and intT100(6) = 1, and both
                        ' buckets resolving to the same DuctCode_D part, the bucket 0 pass writes
                        ' the row and the bucket 6 pass finds it through FindRow, so both counts
                        ' end up on one line.
                        If intT100(i) > 0 Then
                            s = ""
                            L_K = 100
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            If Not s = "" Then
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                frmDuctMitu.flexDuctList(rw, 0) = "T1"
                                frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ100用)"   'm/20140704
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT100(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT100(i) '@@@20140714
                            End If
                        End If
                        ' A φ125 count in bucket 8 is priced from tbl_Tugite_PAC here, while the
                        ' Case 2, 3 branch prices PAC counts only at φ150 and φ200. The material
                        ' option therefore decides whether this count is priced.
                        If intT125(i) > 0 Then
                            s = ""
                            L_K = 125
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            If Not s = "" Then
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                ' FindRow ignores the diameter. If the φ125 part number equals one
                                ' written by an earlier diameter block, this block relabels that
                                ' row T2, sets its column 5 to 125 and adds its own count.
                                frmDuctMitu.flexDuctList(rw, 0) = "T2"
                                frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ125用)"   'm/20140704
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT125(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT125(i) '@@@20140714
                            End If
                        End If
                        ' For buckets 1, 4 and 5, this count came from index 0 of the tblCon
                        ' arrays, the φ150 slot of GetDuctConPos.
                        If intT150(i) > 0 Then
                            s = ""
                            L_K = 150
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            If Not s = "" Then
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                frmDuctMitu.flexDuctList(rw, 0) = "T3"
                                frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ150用)"   'm/20140704
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT150(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT150(i) '@@@20140714
                            End If
                        End If
                        ' φ75 is checked after φ150 here, which follows the tblCon order rather
                        ' than size order. For buckets 1, 4 and 5 its count is tblCon index 4.
                        If intT75(i) > 0 Then
                            s = ""
                            L_K = 75
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            If Not s = "" Then
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                frmDuctMitu.flexDuctList(rw, 0) = "T4"
                                frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ75用)"   'm/20140704
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT75(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT75(i) '@@@20140714
                            End If
                        End If
                        ' Bucket 5 at φ200 holds tblCon_N2(5). Bucket 8 at φ200 is one of the two
                        ' PAC counts that the Case 2, 3 branch also prices.
                        If intT200(i) > 0 Then
                            s = ""
                            L_K = 200
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            If Not s = "" Then
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                frmDuctMitu.flexDuctList(rw, 0) = "T5"
                                frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ200用)"   'm/20140704
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT200(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT200(i) '@@@20140714
                            End If
                        End If
                        ' For buckets 1, 4 and 5 the φ250 count is tblCon index 6.
                        If intT250(i) > 0 Then
                            s = ""
                            L_K = 250
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            If Not s = "" Then
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                frmDuctMitu.flexDuctList(rw, 0) = "T6"
                                frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ250用)"   'm/20140704
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT250(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT250(i) '@@@20140714
                            End If
                        End If
                        ' φ300 takes tblCon index 7, which GetDuctConPos also gives any diameter
                        ' it does not list, so joints at such a diameter are counted at φ300 in
                        ' buckets 1, 4 and 5.
                        If intT300(i) > 0 Then
                            s = ""
                            L_K = 300
                            If i = intTS Then '20140711
                                gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                            Else
                                gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_I & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            End If
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                            If s = "" Then
                                If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                                If i = intTS Then
                                    gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                                Else
                                    gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND " & strTrue & "=1 AND FYVB=" & L_J & " AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                                End If
                                gdbRDMst = gcmdMst.ExecuteReader
                                Do While gdbRDMst.Read
                                    s = gdbRDMst.Item("PN_Tugite").ToString
                                    Exit Do
                                Loop
                                gdbRDMst.Close()
                            End If
                            If Not s = "" Then
                                g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                                If g > -1 Then
                                    rw = g
                                Else
                                    frmDuctMitu.flexDuctList.Rows.Count += 1
                                    rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                                End If
                                frmDuctMitu.flexDuctList(rw, 0) = "T7"
                                frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                                frmDuctMitu.flexDuctList(rw, 2) = "継手(φ300用)"   'm/20140704
                                lngTanka = GetTanka(s)
                                If lngTanka > 0 Then
                                    frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                                End If
                                If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                                frmDuctMitu.flexDuctList(rw, 4) = 0
                                frmDuctMitu.flexDuctList(rw, 5) = L_K
                                ' This is the last block for the bucket; the loop then moves to
                                ' the next bucket with a new strTrue.
                                frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT300(i) '@@@20140714
                                frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT300(i) '@@@20140714
                            End If
                        End If
                    Next i

                ' Materials 2 and 3 price the bucket 9 totals, one part per diameter, with Zaisitu
                ' = intZi and NonDuctCode = 1 in place of a group column. The group a piece came
                ' from therefore does not change the part chosen here.
                Case 2, 3
                    ' Example: with a φ50 total of 3 from buckets 0 and 3, one part is looked up
                    ' and 3 is added to its row, whichever groups the pieces came from.
                    If intT50(9) > 0 Then
                        s = "" : L_K = 50
                        ' Zaisitu and NonDuctCode take the place of the group column, while
                        ' strTugiteFlg still applies. Example: optZai_1 with L_I 0 gives duct=50
                        ' AND Zaisitu=3 AND FYVB=0 AND NonDuctCode=1.
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        ' The FYVB retry works as in Case 0.
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            ' The retry flips FYVB only. Zaisitu and NonDuctCode stay the same, so
                            ' a material with no part at this diameter writes no row.
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        ' Columns 6 and 10 gain the whole total intT50(9), and FindRow reuse works
                        ' as in Case 0.
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T0"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ50用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT50(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT50(9) '@@@20140714
                        End If
                    End If
                    ' In the bucket 9 example, a φ100 total of 7 adds 7 to the row of the single
                    ' φ100 part.
                    If intT100(9) > 0 Then
                        s = "" : L_K = 100
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T1"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ100用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT100(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT100(9) '@@@20140714
                        End If
                    End If
                    ' Buckets 1, 4 and 5 are part of this total, so the joints counted while
                    ' cutting in SetDuctMitu are priced here with the material's part.
                    If intT125(9) > 0 Then
                        s = "" : L_K = 125
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T2"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ125用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT125(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT125(9) '@@@20140714
                        End If
                    End If
                    ' This total is written before the PAC φ150 count below. When both find the
                    ' same part, the PAC count is added to the row this block wrote.
                    If intT150(9) > 0 Then
                        s = "" : L_K = 150
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T3"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ150用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT150(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT150(9) '@@@20140714
                        End If
                    End If
                    ' Only positive bucket values went into the total, so it cannot be below zero,
                    ' and this test only skips diameters with no joints.
                    If intT75(9) > 0 Then
                        s = "" : L_K = 75
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T4"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ75用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT75(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT75(9) '@@@20140714
                        End If
                    End If
                    ' Example: optZai_2 with L_I 1 gives duct=200 AND Zaisitu=2 AND FYVB=1 AND
                    ' NonDuctCode=1.
                    If intT200(9) > 0 Then
                        s = "" : L_K = 200
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T5"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ200用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT200(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT200(9) '@@@20140714
                        End If
                    End If
                    If intT250(9) > 0 Then
                        s = "" : L_K = 250
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T6"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ250用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT250(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT250(9) '@@@20140714
                        End If
                    End If
                    ' This is the last total checked; only the two PAC counts follow.
                    If intT300(9) > 0 Then
                        s = "" : L_K = 300
                        gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_I & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If s = "" Then
                            If L_I = 0 Then L_J = 1 Else L_J = 0 '20140707
                            gcmdMst.CommandText = "select * from tbl_Tugite WHERE duct=" & L_K & " AND Zaisitu=" & intZi & " AND FYVB=" & L_J & " AND NonDuctCode=1 AND " & strTugiteFlg & "=1 Order by PN_Tugite"
                            gdbRDMst = gcmdMst.ExecuteReader
                            Do While gdbRDMst.Read
                                s = gdbRDMst.Item("PN_Tugite").ToString
                                Exit Do
                            Loop
                            gdbRDMst.Close()
                        End If
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T7"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ300用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT300(9) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT300(9) '@@@20140714
                        End If
                    End If
                    ' The PAC bucket was kept out of bucket 9 and is priced here from
                    ' tbl_Tugite_PAC. Only φ150 and φ200 are checked, so PAC counts at other
                    ' diameters write no row in this branch. There is no FYVB retry, since the PAC
                    ' query has no FYVB filter.
                    If intT150(intTS) > 0 Then
                        ' This is the same PAC query Case 0 uses at φ150, and the whole bucket 8
                        ' count is added to the row.
                        s = "" : L_K = 150
                        gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            ' PAC rows use the same T3 and T5 codes as the total rows. If both
                            ' resolve to one part number, they share a row and its quantity holds
                            ' both counts.
                            frmDuctMitu.flexDuctList(rw, 0) = "T3"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ150用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT150(intTS) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT150(intTS) '@@@20140714
                        End If
                    End If
                    ' This is the φ200 PAC count. A φ200 total row with the same part number
                    ' receives this count as well.
                    If intT200(intTS) > 0 Then
                        s = "" : L_K = 200
                        gcmdMst.CommandText = "select * from tbl_Tugite_PAC WHERE duct=" & L_K & " Order by PN_Tugite"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            s = gdbRDMst.Item("PN_Tugite").ToString
                            Exit Do
                        Loop
                        gdbRDMst.Close()
                        If Not s = "" Then
                            g = frmDuctMitu.flexDuctList.FindRow(s, 1, 1, False, True, False) '20140710
                            If g > -1 Then
                                rw = g
                            Else
                                frmDuctMitu.flexDuctList.Rows.Count += 1
                                rw = frmDuctMitu.flexDuctList.Rows.Count - 1
                            End If
                            frmDuctMitu.flexDuctList(rw, 0) = "T5"
                            frmDuctMitu.flexDuctList(rw, 1) = s '20140717
                            frmDuctMitu.flexDuctList(rw, 2) = "継手(φ200用)"   'm/20140704
                            lngTanka = GetTanka(s)
                            If lngTanka > 0 Then
                                frmDuctMitu.flexDuctList(rw, 3) = lngTanka
                            End If
                            If lngTanka = 0 And gintTanka3_NG = 1 Then frmDuctMitu.flexDuctList(rw, 3) = lngTanka 'm/20140713
                            frmDuctMitu.flexDuctList(rw, 4) = 0
                            frmDuctMitu.flexDuctList(rw, 5) = L_K
                            frmDuctMitu.flexDuctList(rw, 6) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai)) + intT200(intTS) '@@@20140714
                            frmDuctMitu.flexDuctList(rw, 10) = CIntSafty(frmDuctMitu.flexDuctList(rw, DuctListTextMatrixIndex.mcintList_Dai3)) + intT200(intTS) '@@@20140714
                        End If
                    End If
            End Select

            ' Amounts are recomputed here only for rows past intLEnd. A piece row reused by
            ' FindRow is not recomputed in this loop, even though its quantity changed.
            If frmDuctMitu.flexDuctList.Rows.Count - 1 > intLEnd Then
                ' Every row from intLEnd + 1 to the end is recomputed, including joint rows
                ' written by several blocks, so their amounts use the summed quantity.
                For i = intLEnd + 1 To frmDuctMitu.flexDuctList.Rows.Count - 1
                    ' Column 7 is the unit price times column 6, and column 11 is the unit price
                    ' times column 10. Example: price 1200 with quantity 4 gives 4800.
                    frmDuctMitu.flexDuctList(i, 7) = frmDuctMitu.flexDuctList(i, 3) * frmDuctMitu.flexDuctList(i, 6) 'm/20140722
                    ' Column 11 pairs with column 10 on the Dai3 side, as column 7 pairs with
                    ' column 6.
                    frmDuctMitu.flexDuctList(i, 11) = frmDuctMitu.flexDuctList(i, 3) * frmDuctMitu.flexDuctList(i, 10) '20140709 '@@@20140714
                Next
            End If
        End If
        ' CalcDuctKin runs after the joint rows and their amounts are in place, and also when
        ' optFYVB_2 is checked, so the totals drop the joint rows cut at the start.
        Call CalcDuctKin()
    End Sub
End Module
