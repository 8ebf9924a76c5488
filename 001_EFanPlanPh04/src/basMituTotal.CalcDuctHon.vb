' Picks, for one duct run, how many pieces of each stock length to use so that together they reach
' a required length at the lowest total unit price. It then writes those counts into one row of
' the flexWork grid on frmDuctMitu. CalcDuctHon searches every combination, with a separate
' hand-written nest of For loops for each number of piece types from 1 to 15, chosen by intCnt. In
' every nest the innermost loop walks the count of piece type 0 and stops at the first count that
' reaches the length; sngTtl keeps the cheapest price so far, tblCalc keeps the counts that gave
' it, and a tie on price goes to the combination with fewer pieces. For three piece types with the
' booster switch on, some type-0 pieces are placed before the search, and the required length
' passed by reference is shortened by their length.
Partial Module basMituTotal

    '-- ダクト本数の計算
    Private Sub CalcDuctHon(ByRef intCnt As Short, ByRef sngDlen As Single, ByRef intRow As Short, ByRef tblLen() As Single, ByRef tblTanka() As Integer, ByRef tblDaiMax() As Single, ByRef intBJSw As Short)

        ' The letters intA to intS are reused as loop counters with a different piece type in each
        ' case. Which letter holds the count of which type must therefore be read case by case
        ' from the tblLen index it multiplies. In the three-type case, intR and intS also carry
        ' the pre-placed booster count and the upper bound of the type-0 loop.
        Dim intA As Integer
        Dim intB As Integer
        Dim intC As Integer
        Dim intD As Integer
        Dim intE As Integer
        Dim intF As Integer
        Dim intG As Integer
        Dim intH As Integer
        Dim intI As Integer
        Dim intJ As Integer
        Dim intK As Integer
        Dim intL As Integer
        Dim intM As Integer
        Dim intN As Integer
        Dim intO As Integer
        Dim intP As Integer
        Dim intQ As Integer
        Dim intR As Integer
        Dim intS As Integer
        Dim intX As Short
        ' tblCalc(0) receives the price of the combination being examined at that moment, not the
        ' best one. tblCalc(1) to tblCalc(15) hold the counts of the best combination found so
        ' far, with tblCalc(k + 1) being the count of piece type k, because the grid columns are
        ' filled from them in that order.
        Dim tblCalc(16) As Integer
        ' Holds the lowest total price accepted so far and is compared with each candidate price
        ' in tblCalc(0). It is an Integer, so two candidates with the same summed unit prices
        ' compare exactly equal and reach the piece-count tie-break. It starts at 10,000,000 just
        ' before the search, so a reaching candidate priced at or below that is accepted and one
        ' priced above it never is.
        Dim sngTtl As Integer       '-- 集計用

        '-- 管理テーブル(tblCalc)の初期化
        For intI = 0 To 16
            ' Clearing every slot matters because counts are written only when a candidate is
            ' accepted. The columns for piece types beyond intCnt, and all columns when no
            ' combination reaches the length, therefore go out to the grid as 0. The loop also
            ' leaves intI at 17 on exit, which is why the one-type case resets it before use.
            tblCalc(intI) = 0
        Next intI
        '-- ダクトの長さの合計を求める
        sngTtl = 10000000
        '-- 指定の長さより1尺を含んだ長さの尺数より1つ解くまで解き手を求める
        Select Case intCnt
            ' intCnt is the number of piece types in use and selects one loop nest. The cases are
            ' not in numeric order, but each one matches only its own value; a value outside 1 to
            ' 15 matches none, so the whole grid row is written as zeros. With one type there is
            ' only one candidate: the smallest type-0 count whose length reaches sngDlen.
            Case 1
                '-- 尺の数を求める
                intI = 0
                ' intI was set to 0 just above because the clearing loop left it at 17. It stands
                ' in as the count of a second type so that tblCalc(2) is written as 0. tblDaiMax
                ' is Single, so the loop bound is converted to the Integer counter type once,
                ' before the first pass, and the count runs from 0 up to that bound inclusive.
                For intA = 0 To tblDaiMax(0)
                    ' Example: with tblLen(0) = 1.8 and sngDlen = 5.0, the lengths tried are 0,
                    ' 1.8, 3.6 and then 5.4. The count 3 is the first to reach 5.0, so three
                    ' pieces are chosen. If even the maximum count stays short, no candidate is
                    ' accepted and the row stays zero.
                    If (tblLen(0) * intA >= sngDlen) Then
                        ' The price of a combination is each type's unit price times its count,
                        ' summed. Continuing the example with tblTanka(0) = 300, three pieces cost
                        ' 900. Int leaves an Integer element unchanged, so no rounding happens
                        ' here.
                        tblCalc(0) = Int(tblTanka(0)) * intA                            '-- 2007/12/12
                        ' The test is "not more than", so a candidate priced the same as the best
                        ' so far is not dropped. It goes on to the piece-count comparison instead
                        ' of being ignored.
                        If (sngTtl >= tblCalc(0)) Then
                            If (sngTtl = tblCalc(0)) Then
                                ' On a price tie, the stored counts are replaced only when the new
                                ' candidate uses strictly fewer pieces in total. When the totals
                                ' are equal too, the combination found first stays.
                                If (tblCalc(1) + tblCalc(2) > intA + intI) Then
                                    sngTtl = tblCalc(0)
                                    tblCalc(1) = intA
                                    tblCalc(2) = intI
                                End If
                            Else
                                ' A strictly cheaper candidate always replaces the stored price
                                ' and counts, whatever its piece total.
                                sngTtl = tblCalc(0)
                                tblCalc(1) = intA
                                tblCalc(2) = intI
                            End If
                        End If
                        ' Exit For leaves only the loop over type 0. Adding more type-0 pieces to
                        ' the same combination adds length and, with non-negative unit prices,
                        ' cannot lower the price. So only the first reaching count needs to be
                        ' priced.
                        Exit For
                    End If
                Next intA

            ' With two types, tblCalc(1) gets the type-0 count and tblCalc(2) the type-1 count.
            ' Example with tblLen = 1.0 and 2.0, tblTanka = 100 and 200, sngDlen = 4.0 and maxima
            ' of 4 and 2: the search stores (4, 0) at price 400, then replaces it with (2, 1) at
            ' the same price because 3 pieces are fewer than 4. It then replaces that with (0, 2),
            ' which needs only 2 pieces.
            Case 2
                ' intB is the count of type 1 in the outer loop. Each of its tblDaiMax(1) + 1
                ' values starts a fresh scan of type-0 counts from 0.
                For intB = 0 To tblDaiMax(1)
                    ' intA is the count of type 0. It rises until the two types together first
                    ' reach sngDlen.
                    For intA = 0 To tblDaiMax(0)
                        ' The length test adds both types. When intB pieces of type 1 already
                        ' reach the length on their own, intA = 0 passes at once, and the
                        ' combination is priced with no type-0 pieces.
                        If (tblLen(1) * intB + tblLen(0) * intA >= sngDlen) Then
                            ' The combination price is the type-1 unit price times intB plus the
                            ' type-0 unit price times intA. Following the example, intB = 1 and
                            ' intA = 2 give 200 + 200 = 400.
                            tblCalc(0) = Int(tblTanka(1)) * intB + Int(tblTanka(0)) * intA       '-- 2007/12/12
                            If (sngTtl >= tblCalc(0)) Then
                                If (sngTtl = tblCalc(0)) Then
                                    ' In the tie example, after (4, 0) has been stored, the
                                    ' candidate (2, 1) costs the same 400. The stored total of 4
                                    ' pieces is greater than its 3, so it takes over.
                                    If (tblCalc(1) + tblCalc(2) > intA + intB) Then
                                        sngTtl = tblCalc(0)
                                        tblCalc(1) = intA
                                        tblCalc(2) = intB
                                    End If
                                Else
                                    ' The stored counts keep the column order: type 0 in
                                    ' tblCalc(1), type 1 in tblCalc(2).
                                    sngTtl = tblCalc(0)
                                    tblCalc(1) = intA
                                    tblCalc(2) = intB
                                End If
                            End If
                            ' Exit For ends the intA scan only. The intB loop goes on to its next
                            ' value, so every type-1 count up to its maximum is still tried.
                            Exit For
                        End If
                    Next intA
                Next intB

            ' For five types the letters map as follows: intE is type 0, intA type 1, intB type 2,
            ' intC type 3 and intD type 4. The outer four loops visit (tblDaiMax(1) + 1) ×
            ' (tblDaiMax(2) + 1) × (tblDaiMax(3) + 1) × (tblDaiMax(4) + 1) combinations; maxima of
            ' 3 each give 4 × 4 × 4 × 4 = 256, each followed by its own type-0 scan.
            Case 5
                ' intD counts type 4, the outermost type. Its value changes least often during the
                ' search.
                For intD = 0 To tblDaiMax(4)
                    For intC = 0 To tblDaiMax(3)
                        For intB = 0 To tblDaiMax(2)
                            For intA = 0 To tblDaiMax(1)
                                ' intE is the type-0 count and the only loop that Exit For can cut
                                ' short.
                                For intE = 0 To tblDaiMax(0)
                                    ' A combination qualifies once the lengths of all five types,
                                    ' each times its count, add up to at least sngDlen.
                                    If (tblLen(4) * intD + tblLen(3) * intC + tblLen(2) * intB + tblLen(1) * intA + tblLen(0) * intE >= sngDlen) Then
                                        ' Each unit price is paired with the same loop letter as
                                        ' its length above. For example, type 1 uses tblTanka(1)
                                        ' with intA, so the price and the length describe the same
                                        ' combination.
                                        tblCalc(0) = Int(tblTanka(4)) * intD + Int(tblTanka(3)) * intC + Int(tblTanka(2)) * intB + Int(tblTanka(1)) * intA + Int(tblTanka(0)) * intE       '-- 2007/12/12
                                        If (sngTtl >= tblCalc(0)) Then
                                            If (sngTtl = tblCalc(0)) Then
                                                ' The tie-break compares the total of the five
                                                ' stored counts with the total of the candidate's
                                                ' five counts. Fewer pieces win only on an exactly
                                                ' equal price.
                                                If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) > intE + intA + intB + intC + intD) Then
                                                    sngTtl = tblCalc(0)
                                                    tblCalc(1) = intE
                                                    tblCalc(2) = intA
                                                    tblCalc(3) = intB
                                                    tblCalc(4) = intC
                                                    tblCalc(5) = intD
                                                End If
                                            Else
                                                ' intE goes to tblCalc(1) and intD to tblCalc(5).
                                                ' The grid columns 0 to 4 therefore come out in
                                                ' piece-type order even though the loop letters are
                                                ' not.
                                                sngTtl = tblCalc(0)
                                                tblCalc(1) = intE
                                                tblCalc(2) = intA
                                                tblCalc(3) = intB
                                                tblCalc(4) = intC
                                                tblCalc(5) = intD
                                            End If
                                        End If
                                        ' Stops the type-0 scan for the current values of intA,
                                        ' intB, intC and intD. The intA loop then continues with
                                        ' its next count.
                                        Exit For
                                    End If
                                Next intE
                            Next intA
                        Next intB
                    Next intC
                Next intD

            ' For four types the letters map as follows: intD is type 0, intA type 1, intB type 2
            ' and intC type 3. Here intD sits innermost, unlike the five-type case, where it is
            ' the outermost count.
            Case 4
                ' intC counts type 3 and runs outermost. Its maximum times the maxima of types 1
                ' and 2 gives the number of type-0 scans.
                For intC = 0 To tblDaiMax(3)
                    For intB = 0 To tblDaiMax(2)
                        For intA = 0 To tblDaiMax(1)
                            ' intD is the type-0 count. It rises from 0 only until the four types
                            ' together first reach the length.
                            For intD = 0 To tblDaiMax(0)
                                ' Lengths are Single values multiplied by Integer counts, so the
                                ' sum is compared with sngDlen as a Single.
                                If (tblLen(3) * intC + tblLen(2) * intB + tblLen(1) * intA + tblLen(0) * intD >= sngDlen) Then
                                    ' The four unit prices use the same letters as the four
                                    ' lengths in the test above, so the price belongs to the
                                    ' combination that just reached the length.
                                    tblCalc(0) = Int(tblTanka(3)) * intC + Int(tblTanka(2)) * intB + Int(tblTanka(1)) * intA + Int(tblTanka(0)) * intD '2007/12/12
                                    If (sngTtl >= tblCalc(0)) Then
                                        If (sngTtl = tblCalc(0)) Then
                                            ' A tie on price is broken in favour of the
                                            ' combination with the smaller total of the four
                                            ' counts.
                                            If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) > intD + intA + intB + intC) Then
                                                sngTtl = tblCalc(0)
                                                tblCalc(1) = intD
                                                tblCalc(2) = intA
                                                tblCalc(3) = intB
                                                tblCalc(4) = intC
                                            End If
                                        Else
                                            ' intD is stored in tblCalc(1), so it is written to
                                            ' grid column 0, and intC in tblCalc(4), which goes to
                                            ' column 3.
                                            sngTtl = tblCalc(0)
                                            tblCalc(1) = intD
                                            tblCalc(2) = intA
                                            tblCalc(3) = intB
                                            tblCalc(4) = intC
                                        End If
                                    End If
                                    ' Only the intD scan ends; the intA, intB and intC loops carry
                                    ' on through all their values.
                                    Exit For
                                End If
                            Next intD
                        Next intA
                    Next intB
                Next intC

            ' For three types, intA is type 0, intB type 1 and intC type 2. This is the only case
            ' that takes notice of the booster switch intBJSw.
            Case 3
                '-- ブースター強制時の処理
                If intBJSw = 1 Then
                    ' A maximum of exactly 1 pre-places that single piece. The general rule below
                    ' would give 0 pieces here, so this branch keeps at least one type-0 piece.
                    If tblDaiMax(0) = 1 Then
                        intR = tblDaiMax(0)
                        intS = 0
                        ' sngDlen is passed ByRef, so the caller's variable is shortened as well
                        ' and keeps the reduced length after the call returns.
                        sngDlen = sngDlen - tblDaiMax(0) * tblLen(0)
                    Else
                        ' Otherwise one piece fewer than the type-0 maximum is pre-placed.
                        ' Example: tblDaiMax(0) = 4, tblLen(0) = 2.0 and sngDlen = 12.0 give intR
                        ' = 3, and the length left for types 1 and 2 becomes 12.0 − 6.0 = 6.0.
                        intR = tblDaiMax(0) - 1
                        ' intS becomes the upper bound of the type-0 loop, so 0 allows only intA =
                        ' 0 during the search.
                        intS = 0
                        sngDlen = sngDlen - (tblDaiMax(0) - 1) * tblLen(0)
                    End If
                Else
                    ' Without the booster, intS is simply the type-0 maximum, and the search runs
                    ' like the other cases.
                    intS = tblDaiMax(0)
                End If
                '- ブースター強制時の処理 - END
                For intC = 0 To tblDaiMax(2)
                    For intB = 0 To tblDaiMax(1)
                        ' With the booster on, intS is 0, so each (intB, intC) pair is tested once
                        ' with no type-0 pieces. If types 1 and 2 cannot reach the reduced length,
                        ' nothing is accepted and their columns stay 0, but column 0 still
                        ' receives intR afterwards.
                        For intA = 0 To intS   '-- 2008/01/17 ブースター強制時の変更 tblDaiMax(0)から変更 --------■
                            ' In the booster example, a type-1 or type-2 mix is accepted only when
                            ' it reaches the 6.0 that is left, not the original 12.0.
                            If (tblLen(2) * intC + tblLen(1) * intB + tblLen(0) * intA >= sngDlen) Then
                                ' The pre-placed pieces are not in this price. Their cost is the
                                ' same for every candidate, so leaving it out does not change
                                ' which combination is cheapest.
                                tblCalc(0) = Int(tblTanka(2)) * intC + Int(tblTanka(1)) * intB + Int(tblTanka(0)) * intA    '-- 2007/12/12
                                If (sngTtl >= tblCalc(0)) Then
                                    If (sngTtl = tblCalc(0)) Then
                                        ' The piece-count tie-break here also leaves out the
                                        ' pre-placed pieces, because tblCalc(1) still holds the
                                        ' searched type-0 count, not intR.
                                        If (tblCalc(1) + tblCalc(2) + tblCalc(3) > intA + intB + intC) Then
                                            sngTtl = tblCalc(0)
                                            tblCalc(1) = intA
                                            tblCalc(2) = intB
                                            tblCalc(3) = intC
                                        End If
                                    Else
                                        ' tblCalc(1) holds the searched type-0 count at this
                                        ' point. With the booster on it is replaced by intR once
                                        ' the search has finished.
                                        sngTtl = tblCalc(0)
                                        tblCalc(1) = intA
                                        tblCalc(2) = intB
                                        tblCalc(3) = intC
                                    End If
                                End If
                                ' Ends the type-0 scan for this pair. Afterwards, when the booster
                                ' is on, tblCalc(1) is overwritten with intR, so the grid shows
                                ' the pre-placed count in column 0.
                                Exit For
                            End If
                        Next intA
                    Next intB
                Next intC
                '-- ブースター強制時の処理
                If intBJSw = 1 Then tblCalc(1) = intR
                '--------------------------------------------------
            Case 6
                ' For six types the letters map as follows: intE is type 0, intK type 1, intA type
                ' 2, intB type 3, intC type 4 and intD type 5. intK takes the type-1 slot here, so
                ' the order in which counts are stored differs from the loop nesting.
                For intD = 0 To tblDaiMax(5)
                    For intC = 0 To tblDaiMax(4)
                        For intB = 0 To tblDaiMax(3)
                            For intA = 0 To tblDaiMax(2)
                                ' intK is the type-1 count. It is written to tblCalc(2) and so to
                                ' grid column 1.
                                For intK = 0 To tblDaiMax(1)
                                    ' intE scans the type-0 count and is the loop that Exit For
                                    ' cuts short.
                                    For intE = 0 To tblDaiMax(0)
                                        ' The length test sums six products, each type's length
                                        ' times its count, against the required length sngDlen.
                                        If (tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intK + tblLen(0) * intE >= sngDlen) Then
                                            ' The price uses the same six letter-to-type pairings
                                            ' as the length test above.
                                            tblCalc(0) = Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intK + Int(tblTanka(0)) * intE     '-- 2007/12/12
                                            If (sngTtl >= tblCalc(0)) Then
                                                If (sngTtl = tblCalc(0)) Then
                                                    ' The tie-break compares the total of six stored
                                                    ' counts with the total of the candidate's six
                                                    ' counts.
                                                    If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) > intE + intK + intA + intB + intC + intD) Then
                                                        sngTtl = tblCalc(0)
                                                        tblCalc(1) = intE
                                                        tblCalc(2) = intK
                                                        tblCalc(3) = intA
                                                        tblCalc(4) = intB
                                                        tblCalc(5) = intC
                                                        tblCalc(6) = intD
                                                    End If
                                                Else
                                                    ' intE, intK, intA, intB, intC and intD are stored
                                                    ' in tblCalc(1) to tblCalc(6) in that order, which
                                                    ' is type order.
                                                    sngTtl = tblCalc(0)
                                                    tblCalc(1) = intE
                                                    tblCalc(2) = intK
                                                    tblCalc(3) = intA
                                                    tblCalc(4) = intB
                                                    tblCalc(5) = intC
                                                    tblCalc(6) = intD
                                                End If
                                            End If
                                            ' Leaves only the intE scan; intK continues with its
                                            ' next value.
                                            Exit For
                                        End If
                                    Next intE
                                Next intK
                            Next intA
                        Next intB
                    Next intC
                Next intD

            Case 7
                ' For seven types the letters map as follows: intK is type 0, intL type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5 and intE type 6. intE is outermost
                ' here although it is the type-0 count in the six-type case.
                For intE = 0 To tblDaiMax(6)
                    For intD = 0 To tblDaiMax(5)
                        For intC = 0 To tblDaiMax(4)
                            For intB = 0 To tblDaiMax(3)
                                For intA = 0 To tblDaiMax(2)
                                    ' intL counts type 1. It is written to tblCalc(2) and so to
                                    ' grid column 1.
                                    For intL = 0 To tblDaiMax(1)
                                        ' intK scans type 0 and stops at the first count that
                                        ' reaches the length for the current outer counts.
                                        For intK = 0 To tblDaiMax(0)
                                            ' The seven products are summed and compared with the
                                            ' required length sngDlen; a shortfall at the type-0
                                            ' maximum means this outer combination yields no
                                            ' candidate.
                                            If (tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intL + tblLen(0) * intK >= sngDlen) Then
                                                ' The price is summed from the same seven
                                                ' letter-to-type pairings used in the length test.
                                                tblCalc(0) = Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intL + Int(tblTanka(0)) * intK    '-- 2007/12/12
                                                If (sngTtl >= tblCalc(0)) Then
                                                    If (sngTtl = tblCalc(0)) Then
                                                        ' On a price tie, the candidate replaces the stored
                                                        ' counts only if its seven counts total fewer
                                                        ' pieces.
                                                        If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) > intK + intL + intA + intB + intC + intD + intE) Then
                                                            sngTtl = tblCalc(0)
                                                            tblCalc(1) = intK
                                                            tblCalc(2) = intL
                                                            tblCalc(3) = intA
                                                            tblCalc(4) = intB
                                                            tblCalc(5) = intC
                                                            tblCalc(6) = intD
                                                            tblCalc(7) = intE
                                                        End If
                                                    Else
                                                        ' intK goes to tblCalc(1), intL to tblCalc(2), and
                                                        ' intA to intE follow in tblCalc(3) to tblCalc(7).
                                                        sngTtl = tblCalc(0)
                                                        tblCalc(1) = intK
                                                        tblCalc(2) = intL
                                                        tblCalc(3) = intA
                                                        tblCalc(4) = intB
                                                        tblCalc(5) = intC
                                                        tblCalc(6) = intD
                                                        tblCalc(7) = intE
                                                    End If
                                                End If
                                                ' Only the intK scan ends; every outer combination
                                                ' of types 1 to 6 is still visited.
                                                Exit For
                                            End If
                                        Next intK
                                    Next intL
                                Next intA
                            Next intB
                        Next intC
                    Next intD
                Next intE

            Case 8
                ' For eight types the letters map as follows: intL is type 0, intM type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5, intE type 6 and intF type 7.
                For intF = 0 To tblDaiMax(7)
                    For intE = 0 To tblDaiMax(6)
                        For intD = 0 To tblDaiMax(5)
                            For intC = 0 To tblDaiMax(4)
                                For intB = 0 To tblDaiMax(3)
                                    For intA = 0 To tblDaiMax(2)
                                        ' intM counts type 1 and ends up in grid column 1.
                                        For intM = 0 To tblDaiMax(1)
                                            ' intL scans type 0. This is the inner count the
                                            ' search stops early on.
                                            For intL = 0 To tblDaiMax(0)
                                                ' Eight products of length and count are summed
                                                ' against the required length.
                                                If (tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intM + tblLen(0) * intL >= sngDlen) Then
                                                    ' The price uses the same eight letter-to-type
                                                    ' pairings as the length test.
                                                    tblCalc(0) = Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intM + Int(tblTanka(0)) * intL     '-- 2007/12/12
                                                    If (sngTtl >= tblCalc(0)) Then
                                                        If (sngTtl = tblCalc(0)) Then
                                                            ' The tie-break sums the eight stored counts and the
                                                            ' eight candidate counts, and replaces on strictly
                                                            ' fewer pieces only.
                                                            If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) > intL + intM + intA + intB + intC + intD + intE + intF) Then
                                                                sngTtl = tblCalc(0)
                                                                tblCalc(1) = intL
                                                                tblCalc(2) = intM
                                                                tblCalc(3) = intA
                                                                tblCalc(4) = intB
                                                                tblCalc(5) = intC
                                                                tblCalc(6) = intD
                                                                tblCalc(7) = intE
                                                                tblCalc(8) = intF
                                                            End If
                                                        Else
                                                            ' The stored order is intL, intM, intA, intB, intC,
                                                            ' intD, intE, intF, matching piece types 0 to 7 and
                                                            ' grid columns 0 to 7.
                                                            sngTtl = tblCalc(0)
                                                            tblCalc(1) = intL
                                                            tblCalc(2) = intM
                                                            tblCalc(3) = intA
                                                            tblCalc(4) = intB
                                                            tblCalc(5) = intC
                                                            tblCalc(6) = intD
                                                            tblCalc(7) = intE
                                                            tblCalc(8) = intF
                                                        End If
                                                    End If
                                                    ' Exit For leaves the intL scan; the intM loop moves
                                                    ' to its next count.
                                                    Exit For
                                                End If
                                            Next intL
                                        Next intM
                                    Next intA
                                Next intB
                            Next intC
                        Next intD
                    Next intE
                Next intF

            Case 9
                ' For nine types the letters map as follows: intM is type 0, intN type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5, intE type 6, intF type 7 and intG
                ' type 8.
                For intG = 0 To tblDaiMax(8)
                    For intF = 0 To tblDaiMax(7)
                        For intE = 0 To tblDaiMax(6)
                            For intD = 0 To tblDaiMax(5)
                                For intC = 0 To tblDaiMax(4)
                                    For intB = 0 To tblDaiMax(3)
                                        For intA = 0 To tblDaiMax(2)
                                            ' intN counts type 1 and ends up in grid column 1.
                                            For intN = 0 To tblDaiMax(1)
                                                ' intM scans type 0 and is the only loop cut short
                                                ' once the length is reached.
                                                For intM = 0 To tblDaiMax(0)
                                                    ' Nine products are summed. Every outer combination
                                                    ' is tried even when it already overshoots the
                                                    ' length, and it is then priced with no type-0
                                                    ' pieces.
                                                    If (tblLen(8) * intG + tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intN + tblLen(0) * intM >= sngDlen) Then
                                                        tblCalc(0) = Int(tblTanka(8)) * intG + Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intN + Int(tblTanka(0)) * intM     '-- 2007/12/12
                                                        If (sngTtl >= tblCalc(0)) Then
                                                            If (sngTtl = tblCalc(0)) Then
                                                                ' The tie-break compares nine-count totals; an equal
                                                                ' price with an equal total keeps the earlier
                                                                ' combination.
                                                                If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) + tblCalc(9) > intM + intN + intA + intB + intC + intD + intE + intF + intG) Then
                                                                    sngTtl = tblCalc(0)
                                                                    tblCalc(1) = intM
                                                                    tblCalc(2) = intN
                                                                    tblCalc(3) = intA
                                                                    tblCalc(4) = intB
                                                                    tblCalc(5) = intC
                                                                    tblCalc(6) = intD
                                                                    tblCalc(7) = intE
                                                                    tblCalc(8) = intF
                                                                    tblCalc(9) = intG
                                                                End If
                                                            Else
                                                                ' intM to intG are stored in tblCalc(1) to
                                                                ' tblCalc(9) in type order, so grid columns 0 to 8
                                                                ' follow piece types 0 to 8.
                                                                sngTtl = tblCalc(0)
                                                                tblCalc(1) = intM
                                                                tblCalc(2) = intN
                                                                tblCalc(3) = intA
                                                                tblCalc(4) = intB
                                                                tblCalc(5) = intC
                                                                tblCalc(6) = intD
                                                                tblCalc(7) = intE
                                                                tblCalc(8) = intF
                                                                tblCalc(9) = intG
                                                            End If
                                                        End If
                                                        ' Ends only the intM scan for the current counts of
                                                        ' types 1 to 8.
                                                        Exit For
                                                    End If
                                                Next intM
                                            Next intN
                                        Next intA
                                    Next intB
                                Next intC
                            Next intD
                        Next intE
                    Next intF
                Next intG

            Case 10
                ' For ten types the letters map as follows: intN is type 0, intO type 1, intA type
                ' 2, intB type 3, intC type 4, intD type 5, intE type 6, intF type 7, intG type 8
                ' and intH type 9.
                For intH = 0 To tblDaiMax(9)
                    For intG = 0 To tblDaiMax(8)
                        For intF = 0 To tblDaiMax(7)
                            For intE = 0 To tblDaiMax(6)
                                For intD = 0 To tblDaiMax(5)
                                    For intC = 0 To tblDaiMax(4)
                                        For intB = 0 To tblDaiMax(3)
                                            For intA = 0 To tblDaiMax(2)
                                                ' intO counts type 1 and ends up in grid column 1.
                                                For intO = 0 To tblDaiMax(1)
                                                    ' intN scans type 0 up to its maximum or until the
                                                    ' length is reached.
                                                    For intN = 0 To tblDaiMax(0)
                                                        If (tblLen(9) * intH + tblLen(8) * intG + tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intO + tblLen(0) * intN >= sngDlen) Then
                                                            ' The price sums ten unit-price-times-count terms
                                                            ' with the same pairings as the length test.
                                                            tblCalc(0) = Int(tblTanka(9)) * intH + Int(tblTanka(8)) * intG + Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intO + Int(tblTanka(0)) * intN     '-- 2007/12/12
                                                            If (sngTtl >= tblCalc(0)) Then
                                                                If (sngTtl = tblCalc(0)) Then
                                                                    ' The tie-break compares the ten stored counts with
                                                                    ' the ten candidate counts as totals.
                                                                    If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) + tblCalc(9) + tblCalc(10) > intN + intO + intA + intB + intC + intD + intE + intF + intG + intH) Then
                                                                        sngTtl = tblCalc(0)
                                                                        tblCalc(1) = intN
                                                                        tblCalc(2) = intO
                                                                        tblCalc(3) = intA
                                                                        tblCalc(4) = intB
                                                                        tblCalc(5) = intC
                                                                        tblCalc(6) = intD
                                                                        tblCalc(7) = intE
                                                                        tblCalc(8) = intF
                                                                        tblCalc(9) = intG
                                                                        tblCalc(10) = intH
                                                                    End If
                                                                Else
                                                                    ' Storing intN first and intH last puts types 0 to 9
                                                                    ' into tblCalc(1) to tblCalc(10).
                                                                    sngTtl = tblCalc(0)
                                                                    tblCalc(1) = intN
                                                                    tblCalc(2) = intO
                                                                    tblCalc(3) = intA
                                                                    tblCalc(4) = intB
                                                                    tblCalc(5) = intC
                                                                    tblCalc(6) = intD
                                                                    tblCalc(7) = intE
                                                                    tblCalc(8) = intF
                                                                    tblCalc(9) = intG
                                                                    tblCalc(10) = intH
                                                                End If
                                                            End If
                                                            ' Leaves the intN scan; all combinations of types 1
                                                            ' to 9 are still visited.
                                                            Exit For
                                                        End If
                                                    Next intN
                                                Next intO
                                            Next intA
                                        Next intB
                                    Next intC
                                Next intD
                            Next intE
                        Next intF
                    Next intG
                Next intH

            Case 11
                ' For eleven types the letters map as follows: intO is type 0, intP type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5, intE type 6, intF type 7, intG
                ' type 8, intH type 9 and intI type 10. The outer loop sets intI afresh, so the 17
                ' left by the clearing loop does not matter.
                For intI = 0 To tblDaiMax(10)
                    For intH = 0 To tblDaiMax(9)
                        For intG = 0 To tblDaiMax(8)
                            For intF = 0 To tblDaiMax(7)
                                For intE = 0 To tblDaiMax(6)
                                    For intD = 0 To tblDaiMax(5)
                                        For intC = 0 To tblDaiMax(4)
                                            For intB = 0 To tblDaiMax(3)
                                                For intA = 0 To tblDaiMax(2)
                                                    ' intP counts type 1 and ends up in grid column 1.
                                                    For intP = 0 To tblDaiMax(1)
                                                        ' intO scans type 0 and is the count the early exit
                                                        ' applies to.
                                                        For intO = 0 To tblDaiMax(0)
                                                            ' Eleven products of length and count must reach
                                                            ' sngDlen for the combination to be priced.
                                                            If (tblLen(10) * intI + tblLen(9) * intH + tblLen(8) * intG + tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intP + tblLen(0) * intO >= sngDlen) Then
                                                                tblCalc(0) = Int(tblTanka(10)) * intI + Int(tblTanka(9)) * intH + Int(tblTanka(8)) * intG + Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intP + Int(tblTanka(0)) * intO     '-- 2007/12/12
                                                                If (sngTtl >= tblCalc(0)) Then
                                                                    If (sngTtl = tblCalc(0)) Then
                                                                        ' On a tie the candidate wins only when its eleven
                                                                        ' counts add up to fewer pieces than those stored.
                                                                        If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) + tblCalc(9) + tblCalc(10) + tblCalc(11) > intO + intP + intA + intB + intC + intD + intE + intF + intG + intH + intI) Then
                                                                            sngTtl = tblCalc(0)
                                                                            tblCalc(1) = intO
                                                                            tblCalc(2) = intP
                                                                            tblCalc(3) = intA
                                                                            tblCalc(4) = intB
                                                                            tblCalc(5) = intC
                                                                            tblCalc(6) = intD
                                                                            tblCalc(7) = intE
                                                                            tblCalc(8) = intF
                                                                            tblCalc(9) = intG
                                                                            tblCalc(10) = intH
                                                                            tblCalc(11) = intI
                                                                        End If
                                                                    Else
                                                                        ' intO to intI are stored in type order in
                                                                        ' tblCalc(1) to tblCalc(11).
                                                                        sngTtl = tblCalc(0)
                                                                        tblCalc(1) = intO
                                                                        tblCalc(2) = intP
                                                                        tblCalc(3) = intA
                                                                        tblCalc(4) = intB
                                                                        tblCalc(5) = intC
                                                                        tblCalc(6) = intD
                                                                        tblCalc(7) = intE
                                                                        tblCalc(8) = intF
                                                                        tblCalc(9) = intG
                                                                        tblCalc(10) = intH
                                                                        tblCalc(11) = intI
                                                                    End If
                                                                End If
                                                                ' Only the intO scan ends; intP continues with its
                                                                ' next value.
                                                                Exit For
                                                            End If
                                                        Next intO
                                                    Next intP
                                                Next intA
                                            Next intB
                                        Next intC
                                    Next intD
                                Next intE
                            Next intF
                        Next intG
                    Next intH
                Next intI

            Case 12
                ' For twelve types the letters map as follows: intP is type 0, intQ type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5, intE type 6, intF type 7, intG
                ' type 8, intH type 9, intI type 10 and intJ type 11. The work grows with the
                ' product of the maxima of types 1 to 11; maxima of 1 each already give 2^11 =
                ' 2,048 type-0 scans.
                For intJ = 0 To tblDaiMax(11)
                    For intI = 0 To tblDaiMax(10)
                        For intH = 0 To tblDaiMax(9)
                            For intG = 0 To tblDaiMax(8)
                                For intF = 0 To tblDaiMax(7)
                                    For intE = 0 To tblDaiMax(6)
                                        For intD = 0 To tblDaiMax(5)
                                            For intC = 0 To tblDaiMax(4)
                                                For intB = 0 To tblDaiMax(3)
                                                    For intA = 0 To tblDaiMax(2)
                                                        For intQ = 0 To tblDaiMax(1)
                                                            ' intP scans type 0 for each combination of the
                                                            ' other eleven types.
                                                            For intP = 0 To tblDaiMax(0)
                                                                If (tblLen(11) * intJ + tblLen(10) * intI + tblLen(9) * intH + tblLen(8) * intG + tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intQ + tblLen(0) * intP >= sngDlen) Then
                                                                    ' The price uses the same twelve letter-to-type
                                                                    ' pairings as the length test.
                                                                    tblCalc(0) = Int(tblTanka(11)) * intJ + Int(tblTanka(10)) * intI + Int(tblTanka(9)) * intH + Int(tblTanka(8)) * intG + Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intQ + Int(tblTanka(0)) * intP     '-- 2007/12/12
                                                                    If (sngTtl >= tblCalc(0)) Then
                                                                        If (sngTtl = tblCalc(0)) Then
                                                                            ' The tie-break compares twelve-count totals, and
                                                                            ' replaces only when the candidate total is strictly
                                                                            ' smaller.
                                                                            If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) + tblCalc(9) + tblCalc(10) + tblCalc(11) + tblCalc(12) > intP + intQ + intA + intB + intC + intD + intE + intF + intG + intH + intI + intJ) Then
                                                                                sngTtl = tblCalc(0)
                                                                                tblCalc(1) = intP
                                                                                tblCalc(2) = intQ
                                                                                tblCalc(3) = intA
                                                                                tblCalc(4) = intB
                                                                                tblCalc(5) = intC
                                                                                tblCalc(6) = intD
                                                                                tblCalc(7) = intE
                                                                                tblCalc(8) = intF
                                                                                tblCalc(9) = intG
                                                                                tblCalc(10) = intH
                                                                                tblCalc(11) = intI
                                                                                tblCalc(12) = intJ
                                                                            End If
                                                                        Else
                                                                            ' intP is stored in tblCalc(1) and intJ in
                                                                            ' tblCalc(12), so types 0 to 11 go to grid columns 0
                                                                            ' to 11.
                                                                            sngTtl = tblCalc(0)
                                                                            tblCalc(1) = intP
                                                                            tblCalc(2) = intQ
                                                                            tblCalc(3) = intA
                                                                            tblCalc(4) = intB
                                                                            tblCalc(5) = intC
                                                                            tblCalc(6) = intD
                                                                            tblCalc(7) = intE
                                                                            tblCalc(8) = intF
                                                                            tblCalc(9) = intG
                                                                            tblCalc(10) = intH
                                                                            tblCalc(11) = intI
                                                                            tblCalc(12) = intJ
                                                                        End If
                                                                    End If
                                                                    ' Leaves the intP scan; the intQ loop moves on.
                                                                    Exit For
                                                                End If
                                                            Next intP
                                                        Next intQ
                                                    Next intA
                                                Next intB
                                            Next intC
                                        Next intD
                                    Next intE
                                Next intF
                            Next intG
                        Next intH
                    Next intI
                Next intJ

            Case 13
                ' For thirteen types the letters map as follows: intQ is type 0, intR type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5, intE type 6, intF type 7, intG
                ' type 8, intH type 9, intI type 10, intJ type 11 and intK type 12. intR here is
                ' an ordinary loop counter, unrelated to the booster count of the three-type case.
                For intK = 0 To tblDaiMax(12)
                    For intJ = 0 To tblDaiMax(11)
                        For intI = 0 To tblDaiMax(10)
                            For intH = 0 To tblDaiMax(9)
                                For intG = 0 To tblDaiMax(8)
                                    For intF = 0 To tblDaiMax(7)
                                        For intE = 0 To tblDaiMax(6)
                                            For intD = 0 To tblDaiMax(5)
                                                For intC = 0 To tblDaiMax(4)
                                                    For intB = 0 To tblDaiMax(3)
                                                        For intA = 0 To tblDaiMax(2)
                                                            ' intR counts type 1 and ends up in grid column 1.
                                                            For intR = 0 To tblDaiMax(1)
                                                                ' intQ scans type 0 and stops at the first count
                                                                ' that reaches the length.
                                                                For intQ = 0 To tblDaiMax(0)
                                                                    ' Thirteen products are summed against the required
                                                                    ' length.
                                                                    If (tblLen(12) * intK + tblLen(11) * intJ + tblLen(10) * intI + tblLen(9) * intH + tblLen(8) * intG + tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intR + tblLen(0) * intQ >= sngDlen) Then
                                                                        tblCalc(0) = Int(tblTanka(12)) * intK + Int(tblTanka(11)) * intJ + Int(tblTanka(10)) * intI + Int(tblTanka(9)) * intH + Int(tblTanka(8)) * intG + Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intR + Int(tblTanka(0)) * intQ     '-- 2007/12/12
                                                                        If (sngTtl >= tblCalc(0)) Then
                                                                            If (sngTtl = tblCalc(0)) Then
                                                                                ' On a price tie the candidate replaces the stored
                                                                                ' counts only when its thirteen counts total fewer
                                                                                ' pieces.
                                                                                If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) + tblCalc(9) + tblCalc(10) + tblCalc(11) + tblCalc(12) + tblCalc(13) > intQ + intR + intA + intB + intC + intD + intE + intF + intG + intH + intI + intJ + intK) Then
                                                                                    sngTtl = tblCalc(0)
                                                                                    tblCalc(1) = intQ
                                                                                    tblCalc(2) = intR
                                                                                    tblCalc(3) = intA
                                                                                    tblCalc(4) = intB
                                                                                    tblCalc(5) = intC
                                                                                    tblCalc(6) = intD
                                                                                    tblCalc(7) = intE
                                                                                    tblCalc(8) = intF
                                                                                    tblCalc(9) = intG
                                                                                    tblCalc(10) = intH
                                                                                    tblCalc(11) = intI
                                                                                    tblCalc(12) = intJ
                                                                                    tblCalc(13) = intK
                                                                                End If
                                                                            Else
                                                                                ' intQ and intR are stored in tblCalc(1) and
                                                                                ' tblCalc(2) ahead of intA to intK, which keeps type
                                                                                ' order.
                                                                                sngTtl = tblCalc(0)
                                                                                tblCalc(1) = intQ
                                                                                tblCalc(2) = intR
                                                                                tblCalc(3) = intA
                                                                                tblCalc(4) = intB
                                                                                tblCalc(5) = intC
                                                                                tblCalc(6) = intD
                                                                                tblCalc(7) = intE
                                                                                tblCalc(8) = intF
                                                                                tblCalc(9) = intG
                                                                                tblCalc(10) = intH
                                                                                tblCalc(11) = intI
                                                                                tblCalc(12) = intJ
                                                                                tblCalc(13) = intK
                                                                            End If
                                                                        End If
                                                                        ' Ends only the intQ scan; the search over types 1
                                                                        ' to 12 continues.
                                                                        Exit For
                                                                    End If
                                                                Next intQ
                                                            Next intR
                                                        Next intA
                                                    Next intB
                                                Next intC
                                            Next intD
                                        Next intE
                                    Next intF
                                Next intG
                            Next intH
                        Next intI
                    Next intJ
                Next intK

            Case 14
                ' For fourteen types the letters map as follows: intR is type 0, intS type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5, intE type 6, intF type 7, intG
                ' type 8, intH type 9, intI type 10, intJ type 11, intK type 12 and intL type 13.
                For intL = 0 To tblDaiMax(13)
                    For intK = 0 To tblDaiMax(12)
                        For intJ = 0 To tblDaiMax(11)
                            For intI = 0 To tblDaiMax(10)
                                For intH = 0 To tblDaiMax(9)
                                    For intG = 0 To tblDaiMax(8)
                                        For intF = 0 To tblDaiMax(7)
                                            For intE = 0 To tblDaiMax(6)
                                                For intD = 0 To tblDaiMax(5)
                                                    For intC = 0 To tblDaiMax(4)
                                                        For intB = 0 To tblDaiMax(3)
                                                            For intA = 0 To tblDaiMax(2)
                                                                ' intS counts type 1 and ends up in grid column 1.
                                                                For intS = 0 To tblDaiMax(1)
                                                                    ' intR scans type 0 and is the loop the early exit
                                                                    ' applies to.
                                                                    For intR = 0 To tblDaiMax(0)
                                                                        ' Fourteen products of length and count must reach
                                                                        ' sngDlen.
                                                                        If (tblLen(13) * intL + tblLen(12) * intK + tblLen(11) * intJ + tblLen(10) * intI + tblLen(9) * intH + tblLen(8) * intG + tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intS + tblLen(0) * intR >= sngDlen) Then
                                                                            tblCalc(0) = Int(tblTanka(13)) * intL + Int(tblTanka(12)) * intK + Int(tblTanka(11)) * intJ + Int(tblTanka(10)) * intI + Int(tblTanka(9)) * intH + Int(tblTanka(8)) * intG + Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intS + Int(tblTanka(0)) * intR     '-- 2007/12/12
                                                                            If (sngTtl >= tblCalc(0)) Then
                                                                                If (sngTtl = tblCalc(0)) Then
                                                                                    ' The tie-break compares totals of fourteen counts,
                                                                                    ' with fewer pieces winning only on an equal price.
                                                                                    If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) + tblCalc(9) + tblCalc(10) + tblCalc(11) + tblCalc(12) + tblCalc(13) + tblCalc(14) > intR + intS + intA + intB + intC + intD + intE + intF + intG + intH + intI + intJ + intK + intL) Then
                                                                                        sngTtl = tblCalc(0)
                                                                                        tblCalc(1) = intR
                                                                                        tblCalc(2) = intS
                                                                                        tblCalc(3) = intA
                                                                                        tblCalc(4) = intB
                                                                                        tblCalc(5) = intC
                                                                                        tblCalc(6) = intD
                                                                                        tblCalc(7) = intE
                                                                                        tblCalc(8) = intF
                                                                                        tblCalc(9) = intG
                                                                                        tblCalc(10) = intH
                                                                                        tblCalc(11) = intI
                                                                                        tblCalc(12) = intJ
                                                                                        tblCalc(13) = intK
                                                                                        tblCalc(14) = intL
                                                                                    End If
                                                                                Else
                                                                                    ' intR to intL are stored in tblCalc(1) to
                                                                                    ' tblCalc(14) in type order.
                                                                                    sngTtl = tblCalc(0)
                                                                                    tblCalc(1) = intR
                                                                                    tblCalc(2) = intS
                                                                                    tblCalc(3) = intA
                                                                                    tblCalc(4) = intB
                                                                                    tblCalc(5) = intC
                                                                                    tblCalc(6) = intD
                                                                                    tblCalc(7) = intE
                                                                                    tblCalc(8) = intF
                                                                                    tblCalc(9) = intG
                                                                                    tblCalc(10) = intH
                                                                                    tblCalc(11) = intI
                                                                                    tblCalc(12) = intJ
                                                                                    tblCalc(13) = intK
                                                                                    tblCalc(14) = intL
                                                                                End If
                                                                            End If
                                                                            ' Leaves the intR scan; intS continues with its next
                                                                            ' count.
                                                                            Exit For
                                                                        End If
                                                                    Next intR
                                                                Next intS
                                                            Next intA
                                                        Next intB
                                                    Next intC
                                                Next intD
                                            Next intE
                                        Next intF
                                    Next intG
                                Next intH
                            Next intI
                        Next intJ
                    Next intK
                Next intL

            Case 15
                ' For fifteen types the letters map as follows: intS is type 0, intN type 1, intA
                ' type 2, intB type 3, intC type 4, intD type 5, intE type 6, intF type 7, intG
                ' type 8, intH type 9, intI type 10, intJ type 11, intK type 12, intL type 13 and
                ' intM type 14. With a maximum of 1 for each of types 1 to 14 there are already
                ' 2^14 = 16,384 type-0 scans.
                For intM = 0 To tblDaiMax(14)
                    For intL = 0 To tblDaiMax(13)
                        For intK = 0 To tblDaiMax(12)
                            For intJ = 0 To tblDaiMax(11)
                                For intI = 0 To tblDaiMax(10)
                                    For intH = 0 To tblDaiMax(9)
                                        For intG = 0 To tblDaiMax(8)
                                            For intF = 0 To tblDaiMax(7)
                                                For intE = 0 To tblDaiMax(6)
                                                    For intD = 0 To tblDaiMax(5)
                                                        For intC = 0 To tblDaiMax(4)
                                                            For intB = 0 To tblDaiMax(3)
                                                                For intA = 0 To tblDaiMax(2)
                                                                    ' intN counts type 1 here, and ends up in grid
                                                                    ' column 1.
                                                                    For intN = 0 To tblDaiMax(1)
                                                                        ' intS scans type 0; it is the innermost loop and
                                                                        ' the one cut short.
                                                                        For intS = 0 To tblDaiMax(0)
                                                                            ' Fifteen products are summed, one for each grid
                                                                            ' column the routine fills.
                                                                            If (tblLen(14) * intM + tblLen(13) * intL + tblLen(12) * intK + tblLen(11) * intJ + tblLen(10) * intI + tblLen(9) * intH + tblLen(8) * intG + tblLen(7) * intF + tblLen(6) * intE + tblLen(5) * intD + tblLen(4) * intC + tblLen(3) * intB + tblLen(2) * intA + tblLen(1) * intN + tblLen(0) * intS >= sngDlen) Then
                                                                                ' The price uses the same fifteen letter-to-type
                                                                                ' pairings as the length test.
                                                                                tblCalc(0) = Int(tblTanka(14)) * intM + Int(tblTanka(13)) * intL + Int(tblTanka(12)) * intK + Int(tblTanka(11)) * intJ + Int(tblTanka(10)) * intI + Int(tblTanka(9)) * intH + Int(tblTanka(8)) * intG + Int(tblTanka(7)) * intF + Int(tblTanka(6)) * intE + Int(tblTanka(5)) * intD + Int(tblTanka(4)) * intC + Int(tblTanka(3)) * intB + Int(tblTanka(2)) * intA + Int(tblTanka(1)) * intN + Int(tblTanka(0)) * intS     '-- 2007/12/12
                                                                                If (sngTtl >= tblCalc(0)) Then
                                                                                    If (sngTtl = tblCalc(0)) Then
                                                                                        ' The tie-break compares the totals of all fifteen
                                                                                        ' stored and candidate counts.
                                                                                        If (tblCalc(1) + tblCalc(2) + tblCalc(3) + tblCalc(4) + tblCalc(5) + tblCalc(6) + tblCalc(7) + tblCalc(8) + tblCalc(9) + tblCalc(10) + tblCalc(11) + tblCalc(12) + tblCalc(13) + tblCalc(14) + tblCalc(15) > intS + intN + intA + intB + intC + intD + intE + intF + intG + intH + intI + intJ + intK + intL + intM) Then
                                                                                            sngTtl = tblCalc(0)
                                                                                            tblCalc(1) = intS
                                                                                            tblCalc(2) = intN
                                                                                            tblCalc(3) = intA
                                                                                            tblCalc(4) = intB
                                                                                            tblCalc(5) = intC
                                                                                            tblCalc(6) = intD
                                                                                            tblCalc(7) = intE
                                                                                            tblCalc(8) = intF
                                                                                            tblCalc(9) = intG
                                                                                            tblCalc(10) = intH
                                                                                            tblCalc(11) = intI
                                                                                            tblCalc(12) = intJ
                                                                                            tblCalc(13) = intK
                                                                                            tblCalc(14) = intL
                                                                                            tblCalc(15) = intM
                                                                                        End If
                                                                                    Else
                                                                                        ' intS goes to tblCalc(1) and intM to tblCalc(15);
                                                                                        ' this is the only case that fills tblCalc(15).
                                                                                        sngTtl = tblCalc(0)
                                                                                        tblCalc(1) = intS
                                                                                        tblCalc(2) = intN
                                                                                        tblCalc(3) = intA
                                                                                        tblCalc(4) = intB
                                                                                        tblCalc(5) = intC
                                                                                        tblCalc(6) = intD
                                                                                        tblCalc(7) = intE
                                                                                        tblCalc(8) = intF
                                                                                        tblCalc(9) = intG
                                                                                        tblCalc(10) = intH
                                                                                        tblCalc(11) = intI
                                                                                        tblCalc(12) = intJ
                                                                                        tblCalc(13) = intK
                                                                                        tblCalc(14) = intL
                                                                                        tblCalc(15) = intM
                                                                                    End If
                                                                                End If
                                                                                ' Ends only the intS scan; intN continues with its
                                                                                ' next count.
                                                                                Exit For
                                                                            End If
                                                                        Next intS
                                                                    Next intN
                                                                Next intA
                                                            Next intB
                                                        Next intC
                                                    Next intD
                                                Next intE
                                            Next intF
                                        Next intG
                                    Next intH
                                Next intI
                            Next intJ
                        Next intK
                    Next intL
                Next intM
        End Select

        ' Writes the chosen counts to row intRow of the work grid, with tblCalc(k + 1) going to
        ' column k. All fifteen columns are written on every call, whether or not a combination
        ' was found.
        frmDuctMitu.flexWork.Item(intRow, 0) = tblCalc(1)
        ' Column 1 is the type-1 count, or 0 in the one-type case, where intI was reset to 0.
        frmDuctMitu.flexWork.Item(intRow, 1) = tblCalc(2)
        ' Column 2 gets the type-2 count for three or more types; for fewer types it gets the 0
        ' set by the clearing loop.
        frmDuctMitu.flexWork.Item(intRow, 2) = tblCalc(3)
        frmDuctMitu.flexWork.Item(intRow, 3) = tblCalc(4)
        frmDuctMitu.flexWork.Item(intRow, 4) = tblCalc(5)
        frmDuctMitu.flexWork.Item(intRow, 5) = tblCalc(6)
        frmDuctMitu.flexWork.Item(intRow, 6) = tblCalc(7)
        ' Columns for types that do not exist in the current case receive the zeros from the
        ' clearing loop. Any previous values in those cells of the row are therefore overwritten.
        frmDuctMitu.flexWork.Item(intRow, 7) = tblCalc(8)
        frmDuctMitu.flexWork.Item(intRow, 8) = tblCalc(9)
        frmDuctMitu.flexWork.Item(intRow, 9) = tblCalc(10)
        frmDuctMitu.flexWork.Item(intRow, 10) = tblCalc(11)
        frmDuctMitu.flexWork.Item(intRow, 11) = tblCalc(12)
        frmDuctMitu.flexWork.Item(intRow, 12) = tblCalc(13)
        frmDuctMitu.flexWork.Item(intRow, 13) = tblCalc(14)
        ' Column 14 is filled from tblCalc(15), so it can be non-zero only when intCnt is 15.
        frmDuctMitu.flexWork.Item(intRow, 14) = tblCalc(15)

    End Sub

End Module
