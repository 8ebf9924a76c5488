''' <summary>
''' Picks a ventilation fan model for one room row of the selection grid and writes its name, part
''' numbers, unit counts, airflows and power back into that row. SenHinbanAutoNew loads candidate
''' models from the master database into a scratch grid whose columns follow Array2Code. It attaches
''' a hood part to each candidate through getHoodHinban_Color or a fallback hood table, then reads
''' each candidate's per-notch airflows. It then either takes the first candidate whose middle
''' airflow reaches the required volume or lets CalcHinban spread the volume over several models.
''' The shared commands and readers (gcmdMst/gdbRDMst, gcmdMstHinAuto/gdbRDMstHinAuto) are reused
''' across these steps, so each reader is closed before its command runs again. Mode -1 writes the
''' re-selection columns and mode 1 the simultaneous-use columns.
''' </summary>
Module basFanKiki
    Public gintPictSw As Short '1:電源表示
    ''' <summary>
    ''' Read only after CalcHinban has run in re-selection mode: a value above zero makes the
    ''' selection fall back to the last candidate row with a single unit instead of the computed
    ''' combination.
    ''' </summary>
    Public gdblNeedRest As Double '余剰換気量
    ''' <summary>
    ''' Column indexes into the scratch candidate grid, numbered from 0 in declaration order: Hinban
    ''' 0, Tanka 2, KikiFlg 3, Kokei 4, FdNum 8, HinbanB2 9, HinbanB1 10, Q0 11, Q 12, Q1 13,
    ''' SelectNotch 15, NotchType 16, MultiDai 17, HinbanPN 18, CRName 19, LVMainPN 20, KikiFlg_N
    ''' 21. The code also writes these columns by literal number, so reordering members would
    ''' separate the names from the literals.
    ''' </summary>
    Enum Array2Code

        Hinban
        HinName
        Tanka
        KikiFlg
        Kokei
        ColorCode

        FDSw
        FDType
        FdNum

        HinbanB2
        HinbanB1

        Q0              '高速
        Q               '中間
        Q1              '低速

        Pow             '消費電力
        SelectNotch
        NotchType
        MultiDai

        HinbanPN             'スポットファンの器具
        CRName          'Ｒユニットの品番用
        LVMainPN        'サイレンサーのMainPN


        KikiFlg_N       '12/06/28 追加
    End Enum

    ''' <summary>
    ''' intSw selects the mode: -1 re-selects into columns 16-55 of FlexArray, and 1 fills the
    ''' simultaneous-use columns 5-33. strHinban is either a MainPN or "Q-hi", which selects by
    ''' category. strAddPN, when not empty, replaces the silencer or R-unit suffix of the shown part
    ''' number. intFlgSW 1 forces the switch count to zero. intRow is ByRef because extra rows
    ''' inserted for multi-model results advance it, so the caller sees the last row written.
    ''' </summary>
    Public Sub SenHinbanAutoNew(ByRef FlexArray As C1.Win.C1FlexGrid.C1FlexGrid, ByRef FlexArray2 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef intRow As Short, ByRef intSw As Short, ByRef strHinban As String, ByRef strAddPN As String, ByRef intFlgSW As Short)
        '★選定処理
        Dim FindRowList(10) As Short
        ' A second command is used for the R-unit lookup because the main reader on gcmdMst is
        ' still open while that lookup runs inside its loop.
        Dim cmdFHOOD As New OleDb.OleDbCommand
        ' Every error from here jumps to proc_err. A type mismatch resumes at the next statement,
        ' so a failed conversion leaves the target cell or variable at its earlier value.
        On Error GoTo proc_err

        Dim dbrFHOOD As OleDb.OleDbDataReader

        Dim i As Short
        Dim intRowCnt As Short
        Dim intLastRow As Short
        Dim Ket_Q As Single
        Dim sngRoomArea As Single
        Dim m_Temp As Short

        Dim lngTanka As Long

        Dim intW As Short
        Dim strHoodHinban As String
        Dim intQhiKikiFlg_N, intKikiFlg_N As Integer
        Dim intKikiType As Short
        Dim intKikiFlg_N_In_Out As Short 'Q:12/05/24

        Dim intZai, intShape, intUse, intHCN, intVB, intFD, intWindType, intFlg, intGarari, intAmi, intVentType As Short
        Dim strIro As String

        Dim intLCN As Short
        Dim notchSAI, notchSou As Short
        Dim iJ As Short
        Dim strHinbanPN As String

        Dim Q() As Single
        Dim Q0() As Single
        Dim Q1() As Single
        Dim Q_Voltage() As Short

        Dim sngPow, sngPowerQ As Single
        Dim PowerHinban As String
        Dim intPowNotch As Short
        Dim strPowType As String
        Dim intPowSw As Short

        Dim intCol As Short
        Dim intSubNo As Short
        Dim csCyan, csBlue As C1.Win.C1FlexGrid.CellStyle
        Dim rngCyan, rngBlue As C1.Win.C1FlexGrid.CellRange

        ' Before selecting, the output cells of the chosen mode are blanked. A row that leaves
        ' early (unknown voltage code, no master row, no fitting model) therefore shows nothing
        ' instead of the previous model.
        Select Case intSw
            Case -1 '再選定 4/4
                '機器に過去した部材を初期化
                FlexArray(intRow, 16) = 0
                FlexArray(intRow, 17) = 0
                FlexArray(intRow, 18) = 0
                FlexArray(intRow, 22) = ""
                FlexArray(intRow, 23) = ""
                FlexArray(intRow, 24) = 0
                FlexArray(intRow, 37) = "" '2013.02.25
                FlexArray(intRow, 25) = "" '2013.02.25
                FlexArray(intRow, 26) = "" '2013.02.25
                FlexArray(intRow, 27) = 0 '2013.02.25
                FlexArray(intRow, 38) = "" '2013.02.25
                FlexArray(intRow, 29) = ""
                FlexArray(intRow, 30) = ""
                FlexArray(intRow, 31) = 0
                FlexArray(intRow, 39) = "" '2013.02.25
                FlexArray(intRow, 34) = "" 'StageAirNum
                FlexArray(intRow, 35) = "" 'StagePowerQ
                FlexArray(intRow, 40) = 0 'KikiFlg_N
                FlexArray(intRow, 20) = "" '2012.12.03
                FlexArray(intRow, 51) = "" '2012.12.07
                FlexArray(intRow, 52) = "" '2012.12.07
                FlexArray(intRow, 53) = "" '2012.12.07
                FlexArray(intRow, 54) = "" '2012.12.07
                FlexArray(intRow, 55) = 0 '12/06/25 追加
            ' In simultaneous-use mode, names, part numbers, counts and prices sit in columns 5-19
            ' and the three airflows in 20-22. Columns 30-33 hold the extra part identifiers that
            ' are written at the very end.
            Case 1
                '2013.02.25
                FlexArray(intRow, 20) = 0
                FlexArray(intRow, 21) = 0
                FlexArray(intRow, 22) = 0
                FlexArray(intRow, 5) = ""
                FlexArray(intRow, 6) = ""
                FlexArray(intRow, 7) = 0
                FlexArray(intRow, 16) = ""
                FlexArray(intRow, 8) = ""
                FlexArray(intRow, 9) = ""
                FlexArray(intRow, 10) = 0
                FlexArray(intRow, 17) = ""
                FlexArray(intRow, 12) = ""
                FlexArray(intRow, 13) = ""
                FlexArray(intRow, 14) = 0
                FlexArray(intRow, 18) = ""
                FlexArray(intRow, 19) = 0
                FlexArray(intRow, 30) = ""
                FlexArray(intRow, 31) = ""
                FlexArray(intRow, 32) = ""
                FlexArray(intRow, 33) = 0
        End Select

        ' Required ventilation volume for the room. It is the threshold in the re-selection search
        ' and the target that CalcHinban must reach.
        Ket_Q = CDblSafty(FlexArray(intRow, SelectTextMatrixIndex.gcintSelectIdx_NeedQ))
        ' Colour index from the row: 0 becomes "W", 1 becomes "C", and any other value becomes
        ' empty, which turns off the colour matching of R-unit names further down.
        Dim intBase As Short = CIntSafty(FlexArray(intRow, SelectTextMatrixIndex.gcintSelectIdx_Color)) '0-白
        Dim strBase As String
        Select Case intBase
            Case 0
                strBase = "W"
            Case 1
                strBase = "C"
            Case Else
                strBase = ""
        End Select

        Dim Zaisitu As String

        ' The voltage code comes from column 45 in re-selection mode and from column 25 in
        ' simultaneous mode. The two modes keep the same data at different positions.
        Dim intSWDiang As Short = 0
        Select Case intSw
            Case -1
                Zaisitu = FlexArray(intRow, 3)
                intSWDiang = FlexArray(intRow, 45)
            Case 1
                Zaisitu = FlexArray(intRow, 2)
                intSWDiang = FlexArray(intRow, 25)
        End Select

        '汎用機器仕様外形寸法マスターでは電源の表記により検索
        Select Case intSWDiang
            ' Codes 1-7 map to the voltage notation of the generic spec master. Any other code,
            ' including 0 from an empty cell, ends the procedure after only the reset above.
            Case 1 '100V
                intW = 0
            Case 2 '200V
                intW = 3
            Case 3 '3相200V
                intW = 4
            Case 4 '3相400V
                intW = 5
            Case 5 'AC89-242V
                intW = 6
            Case 6 'ファン用電源
                intW = 2
            Case 7 '現場管理にしておく 12/02/02
                intW = 19
            Case Else
                Exit Sub
        End Select
        ' The master connection must be open before gcmdMst and cmdFHOOD are used below.
        Call OpenMstDB()

        '品番統一した場合のデータベース検索
        If strHinban = "Q-hi" Then
            ' For the category pick, QhiType chooses the KikiFlg_N code, and types 2 and 3 are
            ' split again by location 0-2 or 3-7. For example, QhiType 3 at location 4 gives
            ' 30202. A location outside 0-7 leaves the code at 0, and that 0 goes into the query
            ' as it is.
            Select Case mTarKikiBaseFlg.QhiType
                Case 0  '普通換気扇
                    intQhiKikiFlg_N = 30102
                Case 1  '強制換気扇
                    intQhiKikiFlg_N = 30103
                Case 2  '居室用換気扇
                    Select Case L_W.Location
                        Case 0, 1, 2
                            intQhiKikiFlg_N = 30203
                        Case 3, 4, 5, 6, 7
                            intQhiKikiFlg_N = 30201
                    End Select
                Case 3  '24時間換気扇　TCFN
                    Select Case L_W.Location
                        Case 0, 1, 2
                            intQhiKikiFlg_N = 30204
                        Case 3, 4, 5, 6, 7
                            intQhiKikiFlg_N = 30202
                    End Select
                Case 4 'セット換気扇
                    intQhiKikiFlg_N = 60300
            End Select
        End If

        '機器情報取得
        FlexArray2.Rows.Count = 1
        FlexArray2.Cols.Count = 22
        intRowCnt = 0

        ' Re-selection mode only accepts rows with Flg_Jouji=1. Simultaneous mode filters by
        ' KikiFlg_N alone, except for set fans. A MainPN is bound as a parameter, while category
        ' codes are concatenated into the text as numbers.
        gcmdMst.Parameters.Clear()
        Select Case intSw
            Case -1
                If strHinban = "Q-hi" Then
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE KikiFlg_N=" & intQhiKikiFlg_N & " AND Flg_Jouji=1"
                    'セット換気扇の場合
                    If mTarKikiBaseFlg.QhiType = 4 Then
                        gcmdMst.CommandText = "select * from MstHinS0New WHERE KikiFlg_1=6 AND KikiFlg_2=3 AND Flg_Jouji=1"
                    End If
                Else
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN = ? AND Flg_Jouji=1"
                    gcmdMst.Parameters.AddWithValue("@MainPN", If(strHinban, ""))
                End If

            Case 1
                If strHinban = "Q-hi" Then
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE KikiFlg_N=" & intQhiKikiFlg_N
                    'セット換気扇の場合
                    If mTarKikiBaseFlg.QhiType = 4 Then
                        gcmdMst.CommandText = "select * from MstHinS0New WHERE KikiFlg_1=6 AND KikiFlg_2=3 AND Flg_Jouji=1"
                    End If
                Else
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN = ?"
                    gcmdMst.Parameters.AddWithValue("@MainPN", If(strHinban, ""))
                End If
        End Select

        ' Every variant ends with this ordering, so candidates arrive in part-number order. The
        ' re-selection path later re-sorts them by airflow.
        gcmdMst.CommandText &= " order by MainPN"
        gdbRDMst = gcmdMst.ExecuteReader
        ' The parameters are cleared once the reader exists, so the next users of gcmdMst, such as
        ' getHoodHinban_Color, start without a stale MainPN parameter.
        gcmdMst.Parameters.Clear()

        If gdbRDMst.HasRows = False Then
            gdbRDMst.Close()
        Else
            Do Until gdbRDMst.Read = False
                ' Set-fan rows are filtered by name. Names containing "-H" after the first
                ' character are skipped. Then QhiKW_KWC 0 drops "KWC-" names and 1 drops "KW-"
                ' names. IndexOf > 0 means a match at the very start of the name is not skipped.
                If strHinban = "Q-hi" Then
                    If mTarKikiBaseFlg.QhiType = 4 Then
                        If gdbRDMst.Item("MainPN").ToString.IndexOf("-H") > 0 Then
                            Continue Do
                        End If

                        'Qならば、壁掛形を対象外にする
                        Select Case mTarKikiBaseFlg.QhiKW_KWC
                            Case 0
                                If gdbRDMst.Item("MainPN").ToString.IndexOf("KWC-") > 0 Then
                                    Continue Do
                                End If
                            Case 1
                                If gdbRDMst.Item("MainPN").ToString.IndexOf("KW-") > 0 Then
                                    Continue Do
                                End If
                        End Select
                    End If
                End If

                ' Each accepted master row adds one grid row, and intRowCnt follows it as that
                ' row's index.
                FlexArray2.Rows.Count = FlexArray2.Rows.Count + 1 'グリッドの行数を１つ増やす
                intRowCnt = intRowCnt + 1
                FlexArray2(intRowCnt, 0) = gdbRDMst.Item("MainPN").ToString
                FlexArray2(intRowCnt, 1) = gdbRDMst.Item("PName1").ToString
                ' Column 3 briefly holds the raw KikiFlg_N. After the loop it is overwritten with
                ' the derived kiki type for every row.
                FlexArray2(intRowCnt, 3) = gdbRDMst.Item("KikiFlg_N")
                FlexArray2(intRowCnt, 4) = gdbRDMst.Item("Kokei")
                FlexArray2(intRowCnt, 5) = gdbRDMst.Item("CRType").ToString
                FlexArray2(intRowCnt, 7) = gdbRDMst.Item("HDType").ToString
                FlexArray2(intRowCnt, 8) = gdbRDMst.Item("HDNum").ToString

                ' Column 9 (HinbanB2) takes SWCHinban when SwType is 1 and SWHinban otherwise.
                ' Later it is priced as the switch part.
                If mTarKikiBaseFlg.SwType = 1 Then 'スイッチボックスの数または端子台数
                    FlexArray2(intRowCnt, 9) = gdbRDMst.Item("SWCHinban").ToString '2011/12/1追加
                Else
                    FlexArray2(intRowCnt, 9) = gdbRDMst.Item("SWHinban").ToString '2011/12/1追加
                End If


                ' After the loop this holds the last accepted row's value. GetKikiType,
                ' IsPaipe_All_In and the hood lookups below use that one value for all candidates.
                ' It stays 0 when no row was read.
                intKikiFlg_N = gdbRDMst.Item("KikiFlg_N")
                FlexArray2(intRowCnt, 18) = gdbRDMst.Item("MainPN").ToString
                FlexArray2(intRowCnt, 19) = gdbRDMst.Item("CRName").ToString
                FlexArray2(intRowCnt, 20) = gdbRDMst.Item("LVMainPN").ToString 'サイレンサー 12/10/03追加

                FlexArray2(intRowCnt, 21) = gdbRDMst.Item("KikiFlg_N") '12/06/28 追加
                'RL or Rユニット選択時

                If gdbRDMst.Item("LVMainPN").ToString <> "" Then
                    FlexArray2(intRowCnt, 0) = gdbRDMst.Item("MainPN").ToString & gdbRDMst.Item("LVMainPN").ToString

                    'サイレンサー選択時に追加する
                    If strAddPN <> "" Then
                        FlexArray2(intRowCnt, 20) = strAddPN
                        FlexArray2(intRowCnt, 0) = gdbRDMst.Item("MainPN").ToString & strAddPN
                    End If
                End If

                ' For R-unit models with a colour set, CRName is appended if it holds the colour
                ' letter after its first character. Otherwise MstHinS7 is searched by CRType for
                ' the first CRMainPN with that letter. If none matches, column 0 keeps its earlier
                ' value. Without a colour, CRName is appended unchanged.
                If gdbRDMst.Item("CRName").ToString <> "" Then
                    'ユーザー指定
                    If strBase <> "" Then
                        If gdbRDMst.Item("CRName").ToString.IndexOf(strBase) > 0 Then
                            FlexArray2(intRowCnt, 0) = gdbRDMst.Item("MainPN").ToString & gdbRDMst.Item("CRName").ToString
                        Else
                            '3/21追加強弱どちらかの仕様選択時Rユニットの幾らの仕様があるか検索
                            cmdFHOOD.Connection = gcnMstDatabase
                            cmdFHOOD.CommandText = "select * from MstHinS7 WHERE CRType=? order by CRType"
                            cmdFHOOD.Parameters.Clear()
                            cmdFHOOD.Parameters.AddWithValue("@CRType", gdbRDMst.Item("CRType").ToString)
                            ' The inner reader is closed in both branches before the outer loop
                            ' reads its next row.
                            dbrFHOOD = cmdFHOOD.ExecuteReader
                            If dbrFHOOD.HasRows = False Then
                            Else
                                Do Until dbrFHOOD.Read = False
                                    If dbrFHOOD.Item("CRMainPN").ToString.IndexOf(strBase) > 0 Then
                                        FlexArray2(intRowCnt, 0) = gdbRDMst.Item("MainPN").ToString & dbrFHOOD.Item("CRMainPN").ToString
                                        FlexArray2(intRowCnt, 19) = dbrFHOOD.Item("CRMainPN").ToString
                                        Exit Do
                                    End If
                                Loop
                            End If
                            dbrFHOOD.Close()

                        End If
                    Else
                        FlexArray2(intRowCnt, 0) = gdbRDMst.Item("MainPN").ToString & gdbRDMst.Item("CRName").ToString
                    End If

                    ' strAddPN is applied last, so it wins over both the plain CRName and any
                    ' colour-matched name.
                    If strAddPN <> "" Then
                        FlexArray2(intRowCnt, 19) = strAddPN
                        FlexArray2(intRowCnt, 0) = gdbRDMst.Item("MainPN").ToString & strAddPN
                    End If
                End If
            Loop
            gdbRDMst.Close()
        End If

        ' The kiki type is derived once from the last candidate's KikiFlg_N and written into
        ' column 3 of every row. CalcHinban later reads this column through Array2Code.KikiFlg.
        intKikiType = GetKikiType(intKikiFlg_N)

        For i = 1 To FlexArray2.Rows.Count - 1
            FlexArray2(i, 3) = intKikiType
        Next i

        ' A header-only grid means the master had no matching model. The row stays as blanked
        ' above.
        If FlexArray2.Rows.Count = 1 Then
            Exit Sub  '機器がマスターに無い場合 12/02/02
        End If

        ' FdNum of the first candidate decides the branch for all candidates. A positive count
        ' runs the hood and airflow lookup for every row, while zero only blanks the hood and
        ' airflow cells of row 1.
        If CIntSafty(FlexArray2(1, Array2Code.FdNum)) > 0 Then 'FD
            intZai = 0
            intShape = 0
            intUse = 0
            intHCN = 0
            intVB = 0
            intFD = 0
            intWindType = 0
            intFlg = 0
            intGarari = 0
            intAmi = 0
            strIro = ""
            intVentType = 0

            '機器の屋内外
            intKikiFlg_N_In_Out = GetInOut(GetKikiFlg_N(CStr(FlexArray2(1, 0))))

            If intKikiFlg_N_In_Out = 2 Then
                intKikiFlg_N_In_Out = 0
            End If

            ' Kiki types 1, 2, 21, 22, 25 and 120 take their settings from the Qhi fields and set
            ' intFlg to 1. Their material is 93 when QhiZai is 0 and 91 otherwise.
            ' getHoodHinban_Color subtracts 90 from such values, so 93 is queried as Zaisitu 3.
            If intKikiType = 1 Or intKikiType = 2 Or intKikiType = 21 Or intKikiType = 22 Or intKikiType = 25 Or intKikiType = 120 Then
                '24時間換気扇の場合
                If mTarKikiBaseFlg.QhiZai = 0 Then
                    intZai = 93 '塗装鋼板
                Else
                    intZai = 91
                End If

                intFlg = 1

            Else
                'その随意の機器の場合
                '材質  
                intZai = mtargetKikiBaseInout(intKikiFlg_N_In_Out).Zai
            End If

            '形状  
            If intFlg = 1 Then
                ' Qhi shape codes are also offset by 90: 91 or 94, queried as 1 or 4 when the
                ' material is above 90 as well.
                If mTarKikiBaseFlg.QhiShape = 0 Then
                    intShape = 91  '角形
                Else
                    intShape = 94 '円形
                End If
            Else
                intShape = mtargetKikiBaseInout(intKikiFlg_N_In_Out).Shape
            End If

            '用途  0:給排気
            If intFlg = 1 Then
                ' Qhi equipment always uses purpose 0. Other equipment uses the indoor/outdoor
                ' setting.
                intUse = 0
            Else
                intUse = mtargetKikiBaseInout(intKikiFlg_N_In_Out).Use 'FU 12/06/28
            End If

            'ガラリ・虫網
            If intFlg = 1 Then
                ' Qhi equipment never asks for a louvre or insect net. Other equipment takes both
                ' flags from the indoor/outdoor setting.
                intGarari = 0
                intAmi = 0
            Else
                intGarari = mtargetKikiBaseInout(intKikiFlg_N_In_Out).Garari
                intAmi = mtargetKikiBaseInout(intKikiFlg_N_In_Out).Ami
            End If

            ' intVentType is passed to getHoodHinban_Color as its wind code. It is 2 for the Qhi
            ' types, 0 when IsPaipe_All_In returns 1 or the type is 9, and 1 otherwise.
            If intKikiType = 1 Or intKikiType = 2 Or intKikiType = 21 Or intKikiType = 22 Or intKikiType = 25 Or intKikiType = 120 Then
                '上記は局所換気なし  3/20追加
                intVentType = 2
            Else
                '換気ボックス又はファンボックスで場合分け
                If IsPaipe_All_In(intKikiFlg_N) = 1 Or intKikiType = 9 Then
                    'ベンチレースリムは給気がないので局所換気なし(応接室から食堂など) 12/12/05追加
                    intVentType = 0
                Else
                    ' Ordinary ventilation or fan boxes that are neither all-indoor piping nor
                    ' type 9 take local-ventilation code 1.
                    intVentType = 1
                End If
            End If

            '12量は全てベンチレーションボックスなので局所換気なし(Dynaで応接室から食堂の換気量に加算していたが、全量局所換気なし換気量に加算するようになった) 12/11/26追加
            If IsPaipe_All_In(intKikiFlg_N) = 1 Then
                ' This check runs after the branch above and forces 0 even for the Qhi types
                ' whenever IsPaipe_All_In returns 1.
                intVentType = 0
            End If

            ' intHCN is the Wind value of the fallback hood-table query. Re-selection uses 2 for
            ' Qhi, 1 for in/out code 0 and 0 otherwise. Simultaneous mode uses 5, 4 and 3 for the
            ' same cases.
            Select Case intSw
                Case -1

                    If intFlg = 1 Then
                        intHCN = 2
                    Else
                        'In Out 左側 Input   右側 Output
                        If intKikiFlg_N_In_Out = 0 Then
                            intHCN = 1
                        Else
                            intHCN = 0
                        End If
                    End If

                Case 1

                    If intFlg = 1 Then
                        intHCN = 5
                    Else
                        'In Out 左側 Input   右側 Output
                        If intKikiFlg_N_In_Out = 0 Then
                            intHCN = 4
                        Else
                            intHCN = 3
                        End If

                    End If
            End Select

            '振動
            If intFlg = 1 Then
                ' Vibration, fan, colour and hi-lo settings come from the Qhi fields when intFlg
                ' is 1, and otherwise from the indoor/outdoor entry. For hi-lo, code 1 uses
                ' AirInHiLo and any other code uses HiLo.
                intVB = mTarKikiBaseFlg.QhiVB
            Else
                intVB = mtargetKikiBaseInout(intKikiFlg_N_In_Out).VB
            End If

            'ファン  
            If intFlg = 1 Then
                intFD = mTarKikiBaseFlg.QhiFD
            Else
                intFD = mtargetKikiBaseInout(intKikiFlg_N_In_Out).FD
            End If

            '色
            If intFlg = 1 Then
                strIro = mTarKikiBaseFlg.QhiIro
            Else
                strIro = mtargetKikiBaseInout(intKikiFlg_N_In_Out).Iro
            End If

            'ハイローwind
            If intFlg = 1 Then
                intWindType = mTarKikiBaseFlg.QhiHiLo
            Else
                If intKikiFlg_N_In_Out = 1 Then 'Air in
                    intWindType = mTarKikiBaseFlg.AirInHiLo
                Else
                    intWindType = mTarKikiBaseFlg.HiLo
                End If

            End If

            '2012/12/28 5:20
            '品番統一解除の選定処理
            If L_W.PlanGroupNo = 1 Then
                ' Plan group 1 reads the hood tables from one database and every other group from
                ' another. getHoodHinban_Color repeats the same choice.
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
            Else
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            End If

            ' Each candidate gets a hood part in column 10. The colour-aware lookup runs first.
            ' Only if it returns empty is tblHinHood queried by duct size (Kokei) and the setting
            ' codes.
            For i = 1 To FlexArray2.Rows.Count - 1
                Dim hoodHinban As String = ""
                Dim duct As Short = CIntSafty(FlexArray2.Item(i, Array2Code.Kokei))
                ' Every row gets the same kiki type, because it comes from the single intKikiFlg_N
                ' kept after the master loop.
                Dim kikiType As Short = GetKikiType(intKikiFlg_N)

                hoodHinban = getHoodHinban_Color(duct, intZai, intShape, intUse, intVentType, intGarari, intAmi, intFD, intVB, strIro, kikiType)

                If hoodHinban <> "" Then
                    FlexArray2.Item(i, 10) = hoodHinban
                Else
                    gcmdMstHinAuto.CommandText = "select * from tblHinHood WHERE duct=" & CIntSafty(FlexArray2.Item(i, Array2Code.Kokei)) &
                    " AND Zaisitu=" & intZai &
                    " AND Keijyou=" & intShape &
                    " AND Youto=" & intUse &
                    " AND Wind=" & intHCN &
                    " AND Fuzoku_Garari=" & intGarari &
                    " AND Fuzoku_Musiami=" & intAmi &
                    " AND GroupNo=" & L_W.PlanGroupNo &
                    " order by FY_Hinban"
                    ' The reader opened inside getHoodHinban_Color is closed before that function
                    ' returns, so the shared hood command can run again here.
                    gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader

                    If gdbRDMstHinAuto.HasRows = False Then
                        FlexArray2.Item(i, 10) = "" 'VB
                    Else
                        Do Until gdbRDMstHinAuto.Read = False

                            '振動のパターンに合わせて品番指定
                            Select Case intFD
                                Case 0  'Ｆなしの場合
                                    Select Case intVB
                                        Case 0
                                            FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("FY_Hinban").ToString  'Ｆ
                                        Case 1
                                            FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("VB_Hinban").ToString  'VB
                                        Case 2
                                            FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("Other_Hinban").ToString  'その他
                                    End Select
                                Case 1  'Ｆありの場合
                                    If intKikiType = 8 Then 'FD120 換気扇(7:その他 8:FD20) 品番 AY->AX 2013/10/07
                                        Select Case intVB
                                            Case 0
                                                FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("FY_Hinban_FD120").ToString  'Ｆ
                                            Case 1
                                                FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("VB_Hinban_FD120").ToString  'VB
                                            Case 2
                                                FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("Other_Hinban_FD120").ToString  'その他
                                        End Select
                                    Else
                                        Select Case intVB
                                            Case 0
                                                FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("FY_Hinban_FD").ToString  'Ｆ
                                            Case 1
                                                FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("VB_Hinban_FD").ToString  'VB
                                            Case 2
                                                FlexArray2.Item(i, 10) = gdbRDMstHinAuto.Item("Other_Hinban_FD").ToString  'その他
                                        End Select
                                    End If
                            End Select
                            ' Only the first row in FY_Hinban order is used.
                            Exit Do
                        Loop
                    End If
                    gdbRDMstHinAuto.Close()
                End If
            Next

            ' Notch tracking starts from zero. The scan below sets both indexes to -1 for every
            ' candidate before use.
            intLCN = 0
            notchSAI = 0
            notchSou = 0
            iJ = 0
            strHinbanPN = ""

            ' Airflow and notch cells are zeroed for each candidate, so a candidate with no usable
            ' notch shows 0 airflows and an empty notch label.
            For i = 1 To FlexArray2.Rows.Count - 1
                FlexArray2.Item(i, 11) = 0
                FlexArray2.Item(i, 12) = 0
                FlexArray2.Item(i, 13) = 0
                FlexArray2.Item(i, 14) = 0
                FlexArray2.Item(i, 15) = 0
                FlexArray2.Item(i, 16) = ""
                FlexArray2.Item(i, 17) = 0

                ' The arrays are recreated for each candidate, so values from the previous
                ' candidate cannot remain in a notch the current one lacks.
                ReDim Q0(15)
                ReDim Q(15)
                ReDim Q1(15)
                ReDim Q_Voltage(15)

                '機器仕様DBから検索
                strHinbanPN = FlexArray2.Item(i, Array2Code.HinbanPN)
                ' Fills 16 notch slots of high, middle and low airflow plus a voltage-match flag,
                ' and sets intLCN to the notch count, using the HinbanPN column and the hood part.
                Get_Q_HinS1New(strHinbanPN, FlexArray2.Item(i, 10), Q0, Q, Q1, Q_Voltage, intLCN)

                ' The notch indexes come from the labels in frmMain.cboNotch. The scan is repeated
                ' for each candidate, although it depends only on the combo box.
                notchSAI = -1 '最大最強 9/10修正
                notchSou = -1  '最大の弱

                '12/03/22追加
                For iJ = 0 To frmMain.cboNotch.Items.Count - 1
                    '特強又は常時の場合
                    If frmMain.cboNotch.Items.Item(iJ).ToString = "強弱なし" Then
                        notchSAI = 0
                        notchSou = 0
                        Exit For
                    End If

                    If frmMain.cboNotch.Items.Item(iJ).ToString = "特強" Then
                    Else
                        '通常の場合最大強弱を保存
                        If frmMain.cboNotch.Items.Item(iJ).ToString.IndexOf("強") <> -1 Then
                            notchSAI = iJ '9/10追加

                        Else

                            If frmMain.cboNotch.Items.Item(iJ).ToString.IndexOf("弱") <> -1 Then
                                notchSou = iJ

                            Else
                                If frmMain.cboNotch.Items.Item(iJ).ToString.IndexOf("常時") <> -1 Then
                                    notchSou = iJ
                                End If

                            End If
                        End If
                    End If
                Next iJ

                ' If only one side was found it stands in for the other. If neither was found,
                ' both stay -1, and the notch overrides below are skipped.
                If notchSAI = -1 Then
                    If notchSou <> -1 Then
                        notchSAI = notchSou
                    End If
                End If
                If notchSou = -1 Then
                    If notchSAI <> -1 Then
                        notchSou = notchSAI
                    End If
                End If

                '12/03/22修正

                'ノッチ"1"ならば強制設定
                If Q(0) <> 0 And Q_Voltage(0) = 1 Then
                    FlexArray2.Item(i, 11) = Q0(0)
                    FlexArray2.Item(i, 12) = Q(0)
                    FlexArray2.Item(i, 13) = Q1(0)
                    FlexArray2.Item(i, 15) = 1
                    FlexArray2.Item(i, 16) = frmMain.cboNotch.Items.Item(0).ToString

                End If

                '12/03/20　ノッチの段数がUnknown以外ならば
                If intLCN > 1 Then

                    ' With more than one notch, wind type 0 moves to the strong notch and type 1
                    ' to the weak notch. This happens only when that index is above 0 and its slot
                    ' has airflow and a voltage match. SelectNotch stores index+1, so weak index 2
                    ' is saved as 3.
                    If intWindType = 0 Then ' 2:2012/04/16代入 9/29変更
                        If notchSAI > 0 Then

                            '取得できたVoltageとQで決定
                            If Q(notchSAI) <> 0 And Q_Voltage(notchSAI) = 1 Then
                                FlexArray2.Item(i, 11) = Q0(notchSAI)
                                FlexArray2.Item(i, 12) = Q(notchSAI)
                                FlexArray2.Item(i, 13) = Q1(notchSAI)
                                FlexArray2.Item(i, 15) = notchSAI + 1
                                FlexArray2(i, 16) = frmMain.cboNotch.Items(notchSAI).ToString
                            End If
                        End If
                    End If

                    If intWindType = 1 Then
                        'ハイロー ' 2:2012/04/16代入  9/29変更
                        'こちらは"弱"ノッチを求める
                        If notchSou > 0 Then

                            '取得できたVoltageとQで決定
                            If Q(notchSou) <> 0 And Q_Voltage(notchSou) = 1 Then
                                FlexArray2.Item(i, 11) = Q0(notchSou)
                                FlexArray2.Item(i, 12) = Q(notchSou)
                                FlexArray2.Item(i, 13) = Q1(notchSou)
                                FlexArray2.Item(i, 15) = notchSou + 1
                                FlexArray2(i, 16) = frmMain.cboNotch.Items(notchSou).ToString

                            End If
                        End If
                    End If
                End If
            Next i
        Else
            '機器リストに"-"でＦなし対応 11/02/10
            i = 1

            ' Without a fan count, only row 1 is cleared. The remaining rows keep empty hood and
            ' airflow cells.
            FlexArray2.Item(i, 10) = ""
            FlexArray2.Item(i, 11) = 0
            FlexArray2.Item(i, 12) = 0
            FlexArray2.Item(i, 13) = 0
            FlexArray2.Item(i, 14) = 0
            FlexArray2.Item(i, 15) = 0
            FlexArray2.Item(i, 16) = ""  'notchType
            FlexArray2.Item(i, Array2Code.MultiDai) = 0
        End If

        Select Case intSw

            Case -1

                ' Candidates are sorted by middle airflow (column 12) ascending. With only one
                ' candidate the grid has two rows and is left as it is.
                If FlexArray2.Rows.Count > 2 Then   'データが2つ以上ある時
                    FlexArray2.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending Or C1.Win.C1FlexGrid.SortFlags.IgnoreCase, Array2Code.Q)
                End If

                '機器のマスター中で最大風量比と所定換気量は近い機器
                intRowCnt = 0
                ' The first row with a missing or zero airflow, or with airflow at least Ket_Q, is
                ' chosen. For example, airflows 80, 120 and 150 with Ket_Q 100 pick row 2. If
                ' every airflow is smaller, intRowCnt stays 0.
                For i = 1 To FlexArray2.Rows.Count - 1
                    'Array2からＱのＮｕｌｌ対策追加
                    If IsDBNull(FlexArray2(i, 12)) = True Then
                        intRowCnt = i
                        Exit For
                    End If
                    'Array2からＱの0対策追加
                    If FlexArray2(i, 12) = 0 Then
                        intRowCnt = i
                        Exit For
                    End If
                    If CSng(FlexArray2(i, 12)) >= Ket_Q Then
                        intRowCnt = i
                        Exit For
                    End If
                Next


                '台数の最大を求める
                m_Temp = 1
                ' When mintJudge_flg is 2 and no single model is enough, CalcHinban writes a unit
                ' count into MultiDai for each row. The first row with a positive count is written
                ' first with that count, and intLastRow counts how many rows have counts.
                If mintJudge_flg = 2 Then
                    If intRowCnt = 0 Then
                        '同時使用でＱが大きい機器が見つからない場合は台数計算 11/03/31
                        Call CalcHinban(Ket_Q, FlexArray2)
                        intLastRow = 0
                        For i = 1 To FlexArray2.Rows.Count - 1
                            If CIntSafty(FlexArray2.Item(i, Array2Code.MultiDai)) > 0 Then
                                If intLastRow = 0 Then
                                    intRowCnt = i
                                    m_Temp = CIntSafty(FlexArray2.Item(i, Array2Code.MultiDai))
                                End If
                                FindRowList(intLastRow) = i '11/03/18追加
                                intLastRow = intLastRow + 1
                            End If
                        Next
                        '最大風量が見合う機器のマスター中に無かった場合最後の機器情報を出力
                        If gdblNeedRest > 0 Then
                            i = FlexArray2.Rows.Count - 1
                            intRowCnt = i
                            m_Temp = 1
                            FindRowList(0) = i
                            intLastRow = 1
                        End If
                    Else
                        ' A single model that meets the volume by itself gives one output row.
                        intLastRow = 1
                    End If
                End If

                '空調汚染チェック追加 2008/7/14 情報取得と電源計算する
                If intKikiType = 9 Then
                    Select Case CIntSafty(FlexArray.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_CalcType))
                        Case 2
                            sngRoomArea = CSngSafty(FlexArray.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomArea)) / 1.65
                        Case Else
                            sngRoomArea = CSngSafty(FlexArray.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomArea)) / 1.65
                    End Select

                    If sngRoomArea < 12 Then
                        m_Temp = 1 '静圧なしの換気扇
                    ElseIf sngRoomArea < 24 Then
                        m_Temp = 2 '静圧ありの換気扇
                    Else
                        m_Temp = Math.Ceiling(sngRoomArea / 12)
                        If sngRoomArea - (m_Temp * 12) = 0 Then  ' sngRoomAreaが12で割り切れたら余分に追加
                            m_Temp = m_Temp + 1
                        End If
                    End If
                End If

            Case 1 '同時使用の場合計算なしで機器情報のみ取得する
                ' Simultaneous mode always takes the first candidate row with one unit and does no
                ' volume calculation.
                m_Temp = 1
                intRowCnt = 1
                intLastRow = 1
        End Select

        '換気基礎データにデータが入っていてマスターにQ<=所定換気量の機器あり
        If intRowCnt = 0 Then Exit Sub

        '機器情報Gridに出力する
        Select Case intSw
            Case -1
                ' The loop writes one chosen model per pass. When a combination spans several
                ' models, each further pass inserts a new grid row and continues with the next row
                ' that has a unit count.
                Do
                    ' SetHinmeiTanka returns the name and price through its ByRef arguments. The
                    ' name holder is emptied before each call, so an unknown part leaves an empty
                    ' name instead of the previous part's name.
                    strHoodHinban = ""  '品番初期化 11/02/11追加
                    Call SetHinmeiTanka(FlexArray2.Item(intRowCnt, Array2Code.Hinban), lngTanka, strHoodHinban)
                    FlexArray.Item(intRow, 22) = strHoodHinban  '品名
                    FlexArray.Item(intRow, 23) = FlexArray2.Item(intRowCnt, 0) '品番
                    FlexArray.Item(intRow, 24) = m_Temp '台数
                    FlexArray.Item(intRow, 37) = lngTanka 'Ｆ 2013.02.25

                    ' The hood part is priced from HinbanB1 (column 10). Its count is FdNum times
                    ' the unit count, so an FdNum of 2 with 3 units gives 6.
                    If IsDBNull(FlexArray2.Item(intRowCnt, 10)) = False Then
                        strHoodHinban = ""
                        Call SetHinmeiTanka(FlexArray2.Item(intRowCnt, Array2Code.HinbanB1), lngTanka, strHoodHinban)
                        FlexArray.Item(intRow, 25) = strHoodHinban 'ｆ以外でも換気量があればＶＢを有するものとみなす 2013.02.25
                        FlexArray.Item(intRow, 26) = FlexArray2.Item(intRowCnt, 10) '品番
                        FlexArray.Item(intRow, 27) = CIntSafty(FlexArray2.Item(intRowCnt, Array2Code.FdNum)) * m_Temp '2013.02.25
                        FlexArray.Item(intRow, 38) = lngTanka 'V 2013.02.25

                    Else
                        FlexArray.Item(intRow, 25) = "" 'VB
                        FlexArray.Item(intRow, 26) = "" '品番
                        FlexArray.Item(intRow, 27) = 0 '2013.02.25
                        FlexArray.Item(intRow, 38) = 0 '2013.02.25
                    End If

                    ' Switch cells are cleared first, so a model without a switch part leaves them
                    ' empty or 0.
                    FlexArray.Item(intRow, 29) = ""
                    FlexArray.Item(intRow, 30) = ""
                    FlexArray.Item(intRow, 31) = 0
                    FlexArray.Item(intRow, 39) = 0


                    'HinbanB2
                    If IsDBNull(FlexArray2.Item(intRowCnt, 9)) = False Then
                        strHoodHinban = ""  '品番初期化
                        Call SetHinmeiTanka(FlexArray2.Item(intRowCnt, Array2Code.HinbanB2), lngTanka, strHoodHinban)
                        FlexArray.Item(intRow, 29) = strHoodHinban 'SW
                        FlexArray.Item(intRow, 30) = FlexArray2.Item(intRowCnt, 9) '品番
                        FlexArray.Item(intRow, 31) = m_Temp 'SW台数
                        FlexArray.Item(intRow, 39) = lngTanka 'SW

                        If intFlgSW = 1 Then
                            FlexArray.Item(intRow, 31) = 0
                        End If

                        If intFlgSW = 0 Then
                            '一般形ＢＯＸ時の機器台数の分散対策 12/03/21修正
                            Select Case KikiBaseFlgNew(0).SWFlg
                                Case 1, 3
                                    FlexArray.Item(intRow, 31) = 0
                                Case 0, 2

                                    FlexArray.Item(intRow, 31) = m_Temp
                            End Select

                            'SWがない機器の場合合計を０ 12/03/30
                            If Trim(FlexArray.Item(intRow, 30)) = "" Then
                                FlexArray.Item(intRow, 31) = 0
                            End If
                        End If

                    End If


                    FlexArray.Item(intRow, 16) = 0  'ＧＲＰ高速
                    FlexArray.Item(intRow, 17) = 0  'ＧＲＰ中間
                    FlexArray.Item(intRow, 18) = 0  'ＧＲＰ低速

                    ' Airflows are multiplied by the unit count and formatted to two decimals. For
                    ' example, 45.5 with 2 units gives "91.00". A non-positive candidate value
                    ' leaves the 0 set above.
                    If FlexArray2.Item(intRowCnt, 11) > 0 Then
                        FlexArray.Item(intRow, 16) = Format(CSngSafty(FlexArray2.Item(intRowCnt, Array2Code.Q0)) * m_Temp, "0.00")
                    End If

                    If FlexArray2.Item(intRowCnt, 12) > 0 Then
                        FlexArray.Item(intRow, 17) = Format(CSngSafty(FlexArray2.Item(intRowCnt, Array2Code.Q)) * m_Temp, "0.00")
                    End If

                    If FlexArray2.Item(intRowCnt, 13) > 0 Then
                        FlexArray.Item(intRow, 18) = Format(CSngSafty(FlexArray2.Item(intRowCnt, Array2Code.Q1)) * m_Temp, "0.00")
                    End If

                    '消費電力
                    sngPow = 0
                    ' Power is looked up from the shown part number and the stored SelectNotch
                    ' (notch index+1). It returns consumption and airflow, and the airflow is
                    ' written without decimals.
                    sngPowerQ = 0
                    PowerHinban = FlexArray2.Item(intRowCnt, 0)
                    intPowNotch = FlexArray2.Item(intRowCnt, 15)
                    strPowType = ""
                    intPowSw = 0
                    Call GetPow_MstHinSPEC(PowerHinban, intPowNotch, strPowType, intPowSw, sngPow, sngPowerQ, 100)
                    FlexArray.Item(intRow, 34) = sngPow
                    FlexArray.Item(intRow, 35) = Format(sngPowerQ, "0")
                    ' Column 40 gets the derived kiki type, and 50-55 the notch index, notch
                    ' label, HinbanPN, CRName, LVMainPN and KikiFlg_N of the chosen candidate.
                    FlexArray.Item(intRow, 40) = FlexArray2.Item(intRowCnt, 3)
                    FlexArray.Item(intRow, 50) = FlexArray2.Item(intRowCnt, 15)
                    FlexArray.Item(intRow, 51) = FlexArray2.Item(intRowCnt, 16)
                    FlexArray.Item(intRow, 52) = FlexArray2.Item(intRowCnt, 18)
                    FlexArray.Item(intRow, 53) = FlexArray2.Item(intRowCnt, 19)
                    FlexArray.Item(intRow, 54) = FlexArray2.Item(intRowCnt, 20)
                    FlexArray.Item(intRow, 55) = FlexArray2.Item(intRowCnt, 21)

                    '同じ部屋の分割行を削除
                    i = intRow + 1
                    While i <= FlexArray.Rows.Count - 1
                        If CIntSafty(FlexArray.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomID)) = CIntSafty(FlexArray.Item(i, SelectTextMatrixIndex.gcintSelectIdx_RoomID)) Then
                            If CIntSafty(FlexArray.Item(i, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) > 50 Then
                                FlexArray.Rows.Remove(i)
                                Continue While
                            End If
                        ElseIf CIntSafty(FlexArray.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomID)) <> CIntSafty(FlexArray.Item(i, SelectTextMatrixIndex.gcintSelectIdx_RoomID)) Then
                            Exit While
                        End If
                        i = i + 1
                    End While

                    '複数機器の場合は行を追加して出力
                    If intLastRow > 1 Then
                        ' The written candidate's count is cleared before inserting, so the search
                        ' at the end of this block finds the next unused combination row.
                        FlexArray2.Item(intRowCnt, 17) = 0
                        ' The new row copies columns 0-15 and 36 from the row above, and intRow
                        ' moves onto it.
                        FlexArray.Rows.Insert(intRow + 1)
                        intRow = intRow + 1
                        For intCol = 0 To 15
                            FlexArray.SetData(intRow, intCol, FlexArray.GetData(intRow - 1, intCol))
                        Next intCol
                        FlexArray.SetData(intRow, 36, FlexArray.GetData(intRow - 1, 36))

                        ' Split rows get sub numbers above 50. A parent with sub 1 gets a child
                        ' with 52, and that child's child gets 53. The room's cleanup pass
                        ' recognises split rows by this.
                        intSubNo = CIntSafty(FlexArray.Item(intRow - 1, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                        If intSubNo > 50 Then
                            intSubNo = intSubNo + 1
                        Else
                            intSubNo = intSubNo + 51
                        End If
                        FlexArray.Item(intRow, 41) = intSubNo
                        ' Values tied to the original room row are zeroed on the copy, so they are
                        ' not counted twice. The four settings in columns 45-49 are carried over.
                        FlexArray.SetData(intRow, 5, 0)
                        FlexArray.SetData(intRow, 6, 0)
                        FlexArray.SetData(intRow, 7, 0)
                        FlexArray.SetData(intRow, 8, 0)
                        FlexArray.SetData(intRow, 9, 0)
                        FlexArray.SetData(intRow, 11, 0)
                        FlexArray.SetData(intRow, 14, 0)
                        FlexArray.Item(intRow, 45) = FlexArray.Item(intRow - 1, 45)
                        FlexArray.Item(intRow, 46) = FlexArray.Item(intRow - 1, 46)
                        FlexArray.Item(intRow, 47) = FlexArray.Item(intRow - 1, 47)
                        FlexArray.Item(intRow, 49) = FlexArray.Item(intRow - 1, 49)

                        ' The split row's columns 4-15 are shown in cyan. The parent row, if it is
                        ' not itself a split row, is shown in blue.
                        csCyan = FlexArray.Styles.Add("Cyan")
                        csCyan.ForeColor = Color.Cyan
                        rngCyan = FlexArray.GetCellRange(intRow, 4, intRow, 15)
                        rngCyan.Style = csCyan
                        If CIntSafty(FlexArray.Item(intRow - 1, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) <= 50 Then
                            csBlue = FlexArray.Styles.Add("Blue")
                            csBlue.ForeColor = Color.Blue
                            rngBlue = FlexArray.GetCellRange(intRow - 1, 4, intRow - 1, 15)
                            rngBlue.Style = csBlue
                        End If

                        ' The next row with a positive count becomes the source and the loop
                        ' writes it into the new row. If no such row remains, the Exit Do below
                        ' ends the loop.
                        For i = 1 To FlexArray2.Rows.Count - 1
                            If CIntSafty(FlexArray2.Item(i, Array2Code.MultiDai)) > 0 Then
                                intRowCnt = i
                                m_Temp = CIntSafty(FlexArray2.Item(i, Array2Code.MultiDai))
                                intLastRow = intLastRow - 1
                                Continue Do
                            End If
                        Next i
                    End If
                    Exit Do
                Loop

            Case 1
                '同時使用の場合計算なしで機器情報のみ取得する
                '品番
                strHoodHinban = ""
                ' The simultaneous-use output mirrors the re-selection block, using columns 5-22
                ' and no row splitting.
                Call SetHinmeiTanka(FlexArray2.Item(intRowCnt, Array2Code.Hinban), lngTanka, strHoodHinban)
                FlexArray.Item(intRow, 5) = strHoodHinban '品名
                FlexArray.Item(intRow, 6) = FlexArray2.Item(intRowCnt, 0) '品番
                FlexArray.Item(intRow, 7) = m_Temp '台数
                FlexArray.Item(intRow, 16) = lngTanka

                'VBの場合
                If IsDBNull(FlexArray2.Item(intRowCnt, 10)) = False Then
                    strHoodHinban = ""
                    Call SetHinmeiTanka(FlexArray2.Item(intRowCnt, Array2Code.HinbanB1), lngTanka, strHoodHinban)
                    FlexArray.Item(intRow, 8) = strHoodHinban '品名
                    FlexArray.Item(intRow, 9) = FlexArray2.Item(intRowCnt, 10) '品番
                    ' The hood count multiplies the FdNum column by the unit count directly, so a
                    ' non-numeric cell falls to the type-mismatch handler.
                    FlexArray.Item(intRow, 10) = FlexArray2.Item(intRowCnt, 8) * m_Temp 'VB台数(台数はFDNum)
                    FlexArray.Item(intRow, 17) = lngTanka
                Else
                    FlexArray.Item(intRow, 8) = "" 'VB品名
                    FlexArray.Item(intRow, 9) = "" 'VB品番
                    FlexArray.Item(intRow, 10) = 0 'VB台数
                    FlexArray.Item(intRow, 17) = 0
                End If

                FlexArray.Item(intRow, 12) = "" 'SW品名
                FlexArray.Item(intRow, 13) = "" 'SW品番
                FlexArray.Item(intRow, 14) = 0 'SW台数
                FlexArray.Item(intRow, 18) = 0

                'SWの場合
                If IsDBNull(FlexArray2.Item(intRowCnt, 9)) = False Then
                    strHoodHinban = ""  '品番初期化
                    Call SetHinmeiTanka(FlexArray2.Item(intRowCnt, Array2Code.HinbanB2), lngTanka, strHoodHinban)
                    FlexArray.Item(intRow, 12) = strHoodHinban 'SW
                    FlexArray.Item(intRow, 13) = FlexArray2.Item(intRowCnt, 9) '品番
                    FlexArray.Item(intRow, 14) = m_Temp 'SW台数
                    FlexArray.Item(intRow, 18) = lngTanka

                    If intFlgSW = 1 Then
                        FlexArray.Item(intRow, 14) = 0
                    End If

                    If intFlgSW = 0 Then
                        '一般形ＢＯＸ時の機器台数の分散対策 12/03/21
                        Select Case KikiBaseFlgNew(0).SWFlg
                            Case 1, 2
                                FlexArray.Item(intRow, 14) = 0
                            Case 0, 3
                                FlexArray.Item(intRow, 14) = m_Temp
                        End Select

                        'SWがない機器の場合合計を０ 12/03/30
                        If Trim(FlexArray.Item(intRow, 13)) = "" Then
                            FlexArray.Item(intRow, 14) = 0
                        End If
                    End If
                End If

                FlexArray.Item(intRow, 20) = 0  'ＧＲＰ高速換気量
                FlexArray.Item(intRow, 21) = 0  'ＧＲＰ中間換気量
                FlexArray.Item(intRow, 22) = 0  'ＧＲＰ低速換気量

                ' Each airflow is written only when the candidate has a positive value. Otherwise
                ' the cell keeps the 0 set just above.
                If FlexArray2.Item(intRowCnt, 11) > 0 Then '機器データ中という意味
                    FlexArray.Item(intRow, 20) = Format(CSngSafty(FlexArray2.Item(intRowCnt, Array2Code.Q0)) * m_Temp, "0.00")
                End If

                If FlexArray2.Item(intRowCnt, 12) > 0 Then
                    FlexArray.Item(intRow, 21) = Format(CSngSafty(FlexArray2.Item(intRowCnt, Array2Code.Q)) * m_Temp, "0.00")
                End If

                If FlexArray2.Item(intRowCnt, 13) > 0 Then
                    FlexArray.Item(intRow, 22) = Format(CSngSafty(FlexArray2.Item(intRowCnt, Array2Code.Q1)) * m_Temp, "0.00")
                End If

                ' The simultaneous row also keeps the kiki type and the four part identifiers, so
                ' the same parts can be rebuilt without a new selection.
                FlexArray.Item(intRow, 19) = FlexArray2.Item(intRowCnt, 3) 'A8等の符号(FlexArray2.item(,3))
                FlexArray.Item(intRow, 30) = FlexArray2.Item(intRowCnt, Array2Code.HinbanPN) 'ＥＰ品番 12/07/05追加
                FlexArray.Item(intRow, 31) = FlexArray2.Item(intRowCnt, Array2Code.CRName)  'Ｒ品番 12/06/29追加
                FlexArray.Item(intRow, 32) = FlexArray2.Item(intRowCnt, Array2Code.LVMainPN) 'サイレンサー RL仕様 12/10/03追加
                FlexArray.Item(intRow, 33) = FlexArray2.Item(intRowCnt, Array2Code.KikiFlg_N) 'KikiFlg_N 12/10/22追加

        End Select
        On Error GoTo 0
        Exit Sub
proc_err:
        ' Error 13 (type mismatch) resumes at the next statement. Other errors go to ErrMsg, and
        ' execution resumes only when it returns True. Otherwise the procedure ends.
        If Err.Number = 13 Then
            On Error GoTo 0
            Resume Next
        End If
        If ErrMsg(Err.Number, "SenHinban") Then
            On Error GoTo 0
            Resume Next
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Searches unit counts for up to six candidate rows and finds the combination whose total
    ''' middle airflow reaches sngNeedQ with the smallest total. With two rows and intWifiType 1,
    ''' the smallest total price counts instead. Ties go to fewer units. Each row's count is written
    ''' into its MultiDai column. Other row counts match no branch, so every count stays 0.
    ''' </summary>
    Private Sub CalcHinban(ByRef sngNeedQ As Single, ByRef FlexArray2 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim a, b, c, d, e, f, g As Integer
        Dim intRowLast As Short
        Dim i As Integer
        Dim intCalcCnt As Short     '計算回数
        Dim intWifiType As Short
        Dim l, m, n, o As Integer
        ' Index 0 holds the total of the combination being tested. Indexes 1-6 hold the best count
        ' for candidate rows 1-6 in row order.
        Dim BestPatternCode(7) As Single    'パターンコード
        Dim C0 As Single

        Dim sngPC(10) As Single     'パターン配列

        Dim intMultiCode(10) As Integer
        ' Each entry is the highest count tried for a candidate. Every row is set to 7, so each
        ' loop runs 0 to 7, which is up to 8^6 = 262,144 combinations for six rows.
        Dim Q_Voltage(10) As Single  '該当Ｑの使用台数上限

        intWifiType = 0
        For a = 0 To 7
            BestPatternCode(a) = 0
        Next a

        ' The starting best total is large enough that the first combination that qualifies
        ' replaces it.
        C0 = 1000000 'Ｈ20仮定
        intRowLast = FlexArray2.Rows.Count - 1
        ' Column 3 holds the kiki type that the caller wrote over the raw flag.
        intCalcCnt = FlexArray2.Item(1, Array2Code.KikiFlg)
        ' The wall or ceiling test is taken from the first candidate's part number. A result of 1
        ' switches the two-row case to price comparison.
        intWifiType = IsKityou_Kabe_New(GetKikiFlg_N(FlexArray2.Item(1, Array2Code.Hinban)))

        ' The whole branch below reads each row's middle airflow into the pattern array. Prices
        ' come from the Tanka column, or from GetTanka of the part number when intWifiType is 1.
        For a = 1 To FlexArray2.Rows.Count - 1
            Select Case intCalcCnt
                Case 1, 2, 13, 21, 22, 23, 24, 25, 26
                    sngPC(a - 1) = CSng(FlexArray2(a, Array2Code.Q))
                Case 3, 5, 6, 7, 8, 9, 10, 11, 12, 14, 16, 17, 18, 19, 20
                    sngPC(a - 1) = CSng(FlexArray2(a, Array2Code.Q))
                Case Else
                    sngPC(a - 1) = CSng(FlexArray2(a, Array2Code.Q))

            End Select
            Q_Voltage(a - 1) = 7
            intMultiCode(a - 1) = CInt(FlexArray2(a, Array2Code.Tanka))
            If intWifiType = 1 Then
                intMultiCode(a - 1) = GetTanka(FlexArray2(a, Array2Code.Hinban))
            End If
        Next

        Select Case intRowLast
            Case 1
                ' Single candidate: the smallest count that reaches the need. With airflow 50 and
                ' need 120, the result is 3 units (150). If even 7 units fall short, the count
                ' stays 0.
                a = 0
                For l = 0 To CInt(Q_Voltage(0))
                    If sngPC(1) * a + sngPC(0) * l >= sngNeedQ Then
                        BestPatternCode(0) = sngPC(1) * a + sngPC(0) * l
                        If C0 >= BestPatternCode(0) Then
                            If C0 = BestPatternCode(0) Then
                                If BestPatternCode(1) + BestPatternCode(2) > l + a Then
                                    C0 = BestPatternCode(0)
                                    BestPatternCode(1) = l
                                    BestPatternCode(2) = a
                                End If
                            Else
                                C0 = BestPatternCode(0)
                                BestPatternCode(1) = l
                                BestPatternCode(2) = a
                            End If
                        End If
                        ' Exit For leaves only the innermost count loop. For each setting of the
                        ' outer counts, only the smallest inner count that reaches the need is
                        ' considered.
                        Exit For
                    End If
                Next l
            Case 2
                ' Two candidates compared by price: the cheapest combination that qualifies wins,
                ' and at an equal price the one with fewer units.
                If intWifiType = 1 Then
                    Dim oldPow As Integer = 10000000
                    For a = 0 To CInt(Q_Voltage(1))
                        For l = 0 To CInt(Q_Voltage(0))
                            If sngPC(1) * a + sngPC(0) * l >= sngNeedQ Then
                                BestPatternCode(0) = Int(intMultiCode(1)) * a + Int(intMultiCode(0)) * l
                                If oldPow >= BestPatternCode(0) Then

                                    '単価の小さい機器を採用する
                                    If oldPow = BestPatternCode(0) Then
                                        '同一の場合在庫を抑える為Ｑ分割は少ない方にする
                                        If BestPatternCode(1) + BestPatternCode(2) > l + a Then
                                            oldPow = BestPatternCode(0)
                                            BestPatternCode(1) = l
                                            BestPatternCode(2) = a
                                        End If
                                    Else
                                        oldPow = BestPatternCode(0)
                                        BestPatternCode(1) = l
                                        BestPatternCode(2) = a
                                    End If
                                End If
                                Exit For
                            End If
                        Next l
                    Next a
                Else
                    ' Two candidates compared by airflow. With 50 and 80 against a need of 120,
                    ' the combinations 3+0 (150), 1+1 (130) and 0+2 (160) are tested, and 1+1
                    ' wins.
                    For a = 0 To CInt(Q_Voltage(1))
                        For l = 0 To CInt(Q_Voltage(0))
                            If sngPC(1) * a + sngPC(0) * l >= sngNeedQ Then

                                BestPatternCode(0) = sngPC(1) * a + sngPC(0) * l
                                '風量の小さい機器
                                If C0 >= BestPatternCode(0) Then
                                    'かつ分割が少ない機器を採用する
                                    If C0 = BestPatternCode(0) Then
                                        '同一の時
                                        If BestPatternCode(1) + BestPatternCode(2) > l + a Then
                                            C0 = BestPatternCode(0)
                                            BestPatternCode(1) = l
                                            BestPatternCode(2) = a
                                        End If
                                    Else
                                        C0 = BestPatternCode(0)
                                        BestPatternCode(1) = l
                                        BestPatternCode(2) = a
                                    End If
                                End If
                                Exit For
                            End If
                        Next l
                    Next a
                End If
            Case 5

                ' Five candidates, same rule as the other cases: the smallest total that
                ' qualifies, ties to fewer units. The outermost loop runs over the last row.
                For a = 0 To CInt(Q_Voltage(4))
                    For l = 0 To CInt(Q_Voltage(3))
                        For m = 0 To CInt(Q_Voltage(2))
                            For n = 0 To CInt(Q_Voltage(1))
                                For o = 0 To CInt(Q_Voltage(0))
                                    If sngPC(4) * a + sngPC(3) * l + sngPC(2) * m + sngPC(1) * n + sngPC(0) * o >= sngNeedQ Then
                                        BestPatternCode(0) = sngPC(4) * a + sngPC(3) * l + sngPC(2) * m + sngPC(1) * n + sngPC(0) * o
                                        If C0 >= BestPatternCode(0) Then
                                            If C0 = BestPatternCode(0) Then
                                                If BestPatternCode(1) + BestPatternCode(2) + BestPatternCode(3) + BestPatternCode(4) + BestPatternCode(5) > o + n + m + l + a Then
                                                    C0 = BestPatternCode(0)
                                                    BestPatternCode(1) = o
                                                    BestPatternCode(2) = n
                                                    BestPatternCode(3) = m
                                                    BestPatternCode(4) = l
                                                    BestPatternCode(5) = a
                                                End If
                                            Else
                                                C0 = BestPatternCode(0)
                                                BestPatternCode(1) = o
                                                BestPatternCode(2) = n
                                                BestPatternCode(3) = m
                                                BestPatternCode(4) = l
                                                BestPatternCode(5) = a
                                            End If
                                        End If
                                        Exit For
                                    End If
                                Next o
                            Next n
                        Next m
                    Next l
                Next a
            Case 4
                ' Four candidates with the same nesting. Each outer loop fixes a count, and the
                ' inner loop finds the smallest first-row count that qualifies.
                For a = 0 To CInt(Q_Voltage(3))
                    For l = 0 To CInt(Q_Voltage(2))
                        For m = 0 To CInt(Q_Voltage(1))
                            For n = 0 To CInt(Q_Voltage(0))
                                If sngPC(3) * a + sngPC(2) * l + sngPC(1) * m + sngPC(0) * n >= sngNeedQ Then
                                    BestPatternCode(0) = sngPC(3) * a + sngPC(2) * l + sngPC(1) * m + sngPC(0) * n
                                    If C0 >= BestPatternCode(0) Then
                                        If C0 = BestPatternCode(0) Then
                                            If BestPatternCode(1) + BestPatternCode(2) + BestPatternCode(3) + BestPatternCode(4) > n + m + l + a Then
                                                C0 = BestPatternCode(0)
                                                BestPatternCode(1) = n
                                                BestPatternCode(2) = m
                                                BestPatternCode(3) = l
                                                BestPatternCode(4) = a
                                            End If
                                        Else
                                            C0 = BestPatternCode(0)
                                            BestPatternCode(1) = n
                                            BestPatternCode(2) = m
                                            BestPatternCode(3) = l
                                            BestPatternCode(4) = a
                                        End If
                                    End If
                                    Exit For
                                End If
                            Next n
                        Next m
                    Next l
                Next a

            Case 3

                ' Three candidates. The first row's limit is copied once before the loops.
                i = CInt(Q_Voltage(0))
                For a = 0 To CInt(Q_Voltage(2))
                    For l = 0 To CInt(Q_Voltage(1))
                        For m = 0 To i
                            If sngPC(2) * a + sngPC(1) * l + sngPC(0) * m >= sngNeedQ Then
                                BestPatternCode(0) = sngPC(2) * a + sngPC(1) * l + sngPC(0) * m
                                If C0 >= BestPatternCode(0) Then
                                    If C0 = BestPatternCode(0) Then
                                        If BestPatternCode(1) + BestPatternCode(2) + BestPatternCode(3) > m + l + a Then
                                            C0 = BestPatternCode(0)
                                            BestPatternCode(1) = m
                                            BestPatternCode(2) = l
                                            BestPatternCode(3) = a
                                        End If
                                    Else
                                        C0 = BestPatternCode(0)
                                        BestPatternCode(1) = m
                                        BestPatternCode(2) = l
                                        BestPatternCode(3) = a
                                    End If
                                End If
                                Exit For
                            End If
                        Next m
                    Next l
                Next a
            Case 6
                ' Six candidates, the largest size handled, with one loop variable per row.
                For b = 0 To CInt(Q_Voltage(5))
                    For c = 0 To CInt(Q_Voltage(4))
                        For d = 0 To CInt(Q_Voltage(3))
                            For e = 0 To CInt(Q_Voltage(2))
                                For f = 0 To CInt(Q_Voltage(1))
                                    For g = 0 To CInt(Q_Voltage(0))
                                        If sngPC(5) * b + sngPC(4) * c + sngPC(3) * d + sngPC(2) * e + sngPC(1) * f + sngPC(0) * g >= sngNeedQ Then
                                            BestPatternCode(0) = sngPC(5) * b + sngPC(4) * c + sngPC(3) * d + sngPC(2) * e + sngPC(1) * f + sngPC(0) * g
                                            If C0 >= BestPatternCode(0) Then
                                                If C0 = BestPatternCode(0) Then
                                                    If BestPatternCode(1) + BestPatternCode(2) + BestPatternCode(3) + BestPatternCode(4) + BestPatternCode(5) + BestPatternCode(6) > g + f + e + d + c + b Then
                                                        C0 = BestPatternCode(0)
                                                        BestPatternCode(1) = g
                                                        BestPatternCode(2) = f
                                                        BestPatternCode(3) = e
                                                        BestPatternCode(4) = d
                                                        BestPatternCode(5) = c
                                                        BestPatternCode(6) = b
                                                    End If
                                                Else
                                                    C0 = BestPatternCode(0)
                                                    BestPatternCode(1) = g
                                                    BestPatternCode(2) = f
                                                    BestPatternCode(3) = e
                                                    BestPatternCode(4) = d
                                                    BestPatternCode(5) = c
                                                    BestPatternCode(6) = b
                                                End If
                                            End If
                                            Exit For
                                        End If
                                    Next g
                                Next f
                            Next e
                        Next d
                    Next c
                Next b
        End Select
        'Ｑパターンデータ格納
        For a = 1 To intRowLast
            If a <= UBound(BestPatternCode) Then
                FlexArray2.Item(a, 17) = BestPatternCode(a)
            Else
                FlexArray2.Item(a, 17) = 0
            End If
        Next a
    End Sub

    ''' <summary>
    ''' Returns the first hood part from tbl_Hood that matches the duct size, the setting codes and
    ''' the colour, or an empty string. An argument of -1 drops its filter, intUse 999 does too, and
    ''' codes above 90 are queried minus 90. The hood flag column named in tblHinGroupName_ACHRate
    ''' must hold one of a set of values chosen by the wind code. An empty flag name means no hood.
    ''' </summary>
    Public Function getHoodHinban_Color(ByVal intDuct As Short, ByVal intZai As Short, ByVal intShape As Short, ByVal intUse As Short, ByVal intWind As Short, ByVal intGarari As Short, ByVal intAmi As Short, ByVal intFD As Short, ByVal intVB As Short, ByVal strIro As String, ByVal intkikitype As Short) As String
        getHoodHinban_Color = ""

        Dim Fan As Short
        Dim d_Col As String
        Dim strHoodHinban As String = ""


        d_Col = ""

        ' Same database choice as the caller: plan group 1 or any other group.
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If

        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate WHERE GroupNo=" & L_W.PlanGroupNo & " order by GroupNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader

        If gdbRDMstHinAuto.HasRows = False Then
            d_Col = ""
        Else
            ' If several rows exist, the last one's HoodFlg wins. Its value is used as a column
            ' name in the hood query below.
            Do Until gdbRDMstHinAuto.Read = False

                d_Col = Trim(gdbRDMstHinAuto.Item("HoodFlg").ToString)
            Loop
        End If
        gdbRDMstHinAuto.Close()

        If d_Col = "" Then
            Exit Function   'フードなし
        End If

        Dim Fuzoku_VB As Short

        Fan = 0

        ' This reuses gcmdMst. The caller closed its master reader before calling, so the command
        ' is free.
        gcmdMst.CommandText = "select * from tbl_Hood WHERE duct=" & intDuct
        If intZai <> -1 Then
            If intZai > 90 Then
                gcmdMst.CommandText &= " AND Zaisitu=" & (intZai - 90)
            Else
                gcmdMst.CommandText &= " AND Zaisitu=" & intZai
            End If
        End If
        If intShape <> -1 Then
            ' Shape values are offset by 90 only when the material code is also above 90. The Qhi
            ' path in the caller sets both.
            If intZai > 90 Then
                gcmdMst.CommandText &= " AND Keijyou=" & (intShape - 90)
            Else
                gcmdMst.CommandText &= " AND Keijyou=" & intShape
            End If
        End If
        If intUse <> -1 And intUse <> 999 Then
            gcmdMst.CommandText &= " AND Youto=" & intUse
        End If
        ' A louvre or net flag of 1 requires 1 in the table. Any other value except -1 excludes
        ' rows with 1.
        If intGarari <> -1 Then
            If intGarari = 1 Then
                gcmdMst.CommandText &= " AND Fuzoku_Garari=" & intGarari
            Else
                gcmdMst.CommandText &= " AND Fuzoku_Garari<>1"
            End If
        End If
        If intAmi <> -1 Then
            If intAmi = 1 Then
                gcmdMst.CommandText &= " AND Fuzoku_Musiami=" & intAmi
            Else
                gcmdMst.CommandText &= " AND Fuzoku_Musiami<>1"
            End If
        End If
        ' Colour is the only value bound as a parameter. The other filters are concatenated as
        ' numbers or as the flag column name.
        gcmdMst.CommandText &= " AND Iro=?"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@Iro", If(strIro, ""))
        ' In base mode 0, wind 0 accepts flag values 1, 2, 4 and 5, wind 1 accepts 1, 3, 4 and 6,
        ' and wind 2 accepts 1 and 4. Mode 1 uses 7, 8 and 9 in place of 4, 5 and 6. Any other
        ' wind code or mode adds no flag clause.
        Select Case mintNowBase_HinbanSw
            Case 0  '統一品番切り換え有無
                Select Case intWind
                    Case 0
                        gcmdMst.CommandText &= " AND (" & d_Col & "=1"
                        gcmdMst.CommandText &= " or " & d_Col & "=2 "
                        gcmdMst.CommandText &= " or " & d_Col & "=4 "
                        gcmdMst.CommandText &= " or " & d_Col & "=5 )"
                    Case 1
                        gcmdMst.CommandText &= " AND (" & d_Col & "=1"
                        gcmdMst.CommandText &= " or " & d_Col & "=3 "
                        gcmdMst.CommandText &= " or " & d_Col & "=4 "
                        gcmdMst.CommandText &= " or " & d_Col & "=6 )"
                    Case 2
                        gcmdMst.CommandText &= " AND (" & d_Col & "=1"
                        gcmdMst.CommandText &= " or " & d_Col & "=4 )"
                End Select
            Case 1
                Select Case intWind
                    Case 0
                        gcmdMst.CommandText &= " AND (" & d_Col & "=1"
                        gcmdMst.CommandText &= " or " & d_Col & "=2 "
                        gcmdMst.CommandText &= " or " & d_Col & "=7 "
                        gcmdMst.CommandText &= " or " & d_Col & "=8 )"
                    Case 1
                        gcmdMst.CommandText &= " AND (" & d_Col & "=1"
                        gcmdMst.CommandText &= " or " & d_Col & "=3 "
                        gcmdMst.CommandText &= " or " & d_Col & "=7 "
                        gcmdMst.CommandText &= " or " & d_Col & "=9 )"
                    Case 2
                        gcmdMst.CommandText &= " AND (" & d_Col & "=1"
                        gcmdMst.CommandText &= " or " & d_Col & "=7 )"
                End Select
        End Select

        gcmdMst.CommandText &= " ORDER BY Hinban_H"
        gdbRDMst = gcmdMst.ExecuteReader
        ' The colour parameter is removed once the reader exists, so later MainPN queries on
        ' gcmdMst start with an empty parameter list.
        gcmdMst.Parameters.Clear()
        If gdbRDMst.HasRows = False Then
        Else
            Do Until gdbRDMst.Read = False
                ' From here to the end of the function, any error continues at the next statement,
                ' so a bad field value leaves Fan with whatever it already held.
                On Error Resume Next

                ' Fan marks the row as acceptable. FD 0 requires Fuzoku_FD 0, kiki type 8 with a
                ' fan requires 2, and any other fan case requires 1.
                Fan = 0

                '2013.05.27
                If intFD = 0 Then  'Ｆなしの場合  特強の場合
                    If CIntSafty(gdbRDMst.Item("Fuzoku_FD").ToString) = 0 Then
                        Fan = 1
                    End If
                Else
                    If intkikitype = 8 Then '換気扇(7:その他 8:FD120) 追加 2013/10/07
                        Debug.Print(intFD)
                        If CIntSafty(gdbRDMst.Item("Fuzoku_FD").ToString) = 2 Then
                            Fan = 1
                        End If
                    Else

                        If CIntSafty(gdbRDMst.Item("Fuzoku_FD").ToString) = 1 Then
                            Fan = 1
                        End If
                    End If

                End If


                Fuzoku_VB = CIntSafty(gdbRDMst.Item("VB").ToString)

                '12/05/30 自動発注台帳なしの場合
                Select Case intVB
                    Case 0 'VBなし
                        If Fuzoku_VB <> 0 And Fuzoku_VB <> 3 Then Fan = 0
                    Case 1 'VBあり
                        If Fuzoku_VB <> 1 And Fuzoku_VB <> 3 Then Fan = 0
                    Case 2 'その他
                        If frmMain.mintOtherFD_Disp = 1 Then
                            If Fuzoku_VB <> 2 And Fuzoku_VB <> 3 Then Fan = 0
                        Else
                        End If
                End Select

                ' When both material and shape carry the Qhi offset, rows whose zetaEA or zetaOA
                ' is not 999 are rejected.
                If intZai > 90 And intShape > 90 Then
                    'ZetaEA / ZetaOA
                    If CIntSafty(gdbRDMst.Item("zetaEA").ToString) <> 999 Or CIntSafty(gdbRDMst.Item("zetaOA").ToString) <> 999 Then
                        Fan = 0
                    End If
                End If

                ' The first row in Hinban_H order that passes every check gives the result. It is
                ' trimmed of spaces.
                If Fan = 1 Then
                    strHoodHinban = Trim(gdbRDMst.Item("Hinban_H").ToString)
                    Exit Do
                End If
            Loop
        End If

        ' The shared master reader is closed on every path, so the caller can run gcmdMst again.
        gdbRDMst.Close()

        getHoodHinban_Color = strHoodHinban
    End Function

End Module
