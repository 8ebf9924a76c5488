' Prepares the selection page of the main form. It resets the room and area-calculation grids,
' loads rooms into flexRoom and selection rows into flexSelect, and sets option buttons, labels
' and panels from global switches and from rows read in the plan, property and product-group
' tables. When L_W.Hz_chg is 1, it recalculates the flow and power columns of every selection row
' from row 3 down, clears the flag and calls CalcEffect. It then fills the hood columns of
' flexSelect and flexOther, colours them red, and copies both grids into flexSelectOrg and
' flexOtherOrg. The shared command objects gcmd and gcmdMstHinAuto are reused for each query, so
' each reader is closed before the next query runs.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts with a False result and sets True only at the final Return; nothing in between exits
    ''' early, so a run that reaches the end always yields True.
    ''' </summary>
    Function ProcessPageInSelect() As Boolean
        Dim Str1, swEndLoop As String
        Dim i, j, k As Short
        Dim llngRow, lngCnt As Short
        Dim strKiki, strHin As String
        Dim intMaisu, intMaisuAll As Short
        Dim intQty As Short
        Dim Ret As Single
        Dim intKei As Single
        Dim AfterFig As String

        Dim typStyle As C1.Win.C1FlexGrid.CellStyle
        Dim typRange As C1.Win.C1FlexGrid.CellRange

        ProcessPageInSelect = False

        '-------------------------------------------------------------------------------
        '   設定確認用数値クリア
        '-------------------------------------------------------------------------------
        Call SetMathMethod()
        '-------------------------------------------------------------------------------
        '   ボタンクリア
        '-------------------------------------------------------------------------------
        With flexRoom
            ' Leaves only the header row, so ReadRoomData refills the room list from empty; the
            ' grid stays hidden.
            .Rows.Count = 1
            .Cols.Count = 31
            .Visible = False
        End With
        '-------------------------------------------------------------------------------
        '   室リストクリア
        '-------------------------------------------------------------------------------

        i = 0
        k = 0

        ' Gathers the seven area-calculation grids into one array so they can be set up by index.
        flexAreaCalcArea(0) = flexAreaCalc
        flexAreaCalcArea(1) = flexAreaCalc_1
        flexAreaCalcArea(2) = flexAreaCalc_2
        flexAreaCalcArea(3) = flexAreaCalc_3
        flexAreaCalcArea(4) = flexAreaCalc_4
        flexAreaCalcArea(5) = flexAreaCalc_5
        flexAreaCalcArea(6) = flexAreaCalc_6

        ' Only indexes 1 to 6 get this 12-row by 11-column layout: one fixed caption column, nine
        ' floor columns captioned from L_W.Floor_1 to Floor_9, and a total in column 10. Index 0
        ' is sized separately further down.
        For i = 1 To 6
            With flexAreaCalcArea(i)
                .Rows.Count = 12
                .Cols.Count = 11
                .Rows.Fixed = 1
                .Cols.Fixed = 1

                .Cols(0).Caption = ""
                .Cols(1).Caption = "  " & L_W.Floor_1
                .Cols(2).Caption = "  " & L_W.Floor_2
                .Cols(3).Caption = "  " & L_W.Floor_3
                .Cols(4).Caption = "  " & L_W.Floor_4
                .Cols(5).Caption = L_W.Floor_5
                .Cols(6).Caption = L_W.Floor_6
                .Cols(7).Caption = L_W.Floor_7
                .Cols(8).Caption = L_W.Floor_8
                .Cols(9).Caption = L_W.Floor_9
                .Cols(10).Caption = "  合計"
                .Rows(0).Caption = ""
                .Rows(1).Caption = "換気検討部分"
                .Rows(2).Caption = "　内 対象外"
                .Rows(3).Caption = "　内 個別"
                .Rows(4).Caption = "　内 共用"
                .Rows(5).Caption = "共用記載あり"
                .Rows(6).Caption = "共用記載なし"
                .Rows(7).Caption = "換気対象面積"

                .Rows(1).Caption = "床面積(共用/個別/対象外)"
                .Rows(10).Caption = "必要有効換気量(共用)"


                .Cols(0).WidthDisplay = 170
                .Cols(1).WidthDisplay = 45
                .Cols(2).WidthDisplay = 45
                .Cols(3).WidthDisplay = 45
                .Cols(4).WidthDisplay = 45
                .Cols(5).WidthDisplay = 45
                .Cols(6).WidthDisplay = 45
                .Cols(7).WidthDisplay = 45
                .Cols(8).WidthDisplay = 45
                .Cols(9).WidthDisplay = 45
                .Cols(10).WidthDisplay = 45
                For k = 1 To .Cols.Count - 1
                    .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
                Next k
                .ScrollBars = ScrollBars.None
            End With
        Next i

        ' Fills flexRoom with room rows, passing 0 as the second argument.
        Call ReadRoomData(flexRoom, 0)
        If flexRoom.Rows.Count = 1 Then
        End If


        ' The first area grid, which the loop skipped, gets 11 rows and 11 columns with one fixed
        ' row and column before CalcFloor runs.
        With flexAreaCalc
            .Rows.Count = 11
            .Cols.Count = 11
            .Rows.Fixed = 1
            .Cols.Fixed = 1
        End With

        Call CalcFloor()

        ' The revision is set and both product master databases are opened before the selection
        ' rows are read into flexSelect.
        Call SetReadRevision(0)
        Call OpenAutoPESDB()
        Call OpenAutoSPDB()

        Call ReadRoomDataSen(flexSelect)

        'DGS2019追加
        j = 0

        ' Colours the first cell magenta on each selection row whose apply-kind ID is 2, and sets
        ' j to 1 if at least one such row exists.
        For k = 1 To flexSelect.Rows.Count - 1
            typStyle = flexSelect.Styles.Add("Magenta")
            typRange = flexSelect.GetCellRange(k, 0, k, 0)
            If CIntSafty(flexSelect.Item(k, SelectTextMatrixIndex.gcintSelectIdx_ApplyKbnID)) = 2 Then
                typStyle.ForeColor = Color.Magenta
                typRange.Style = typStyle
                j = 1 '（"true"なら１、"false"なら０。）
            End If
        Next k

        optApplyKbn(0).Checked = True

        '-------------------------------------------------------------------------------
        '   複数面積エリア数
        If j = 1 Then
            ' Option 7 is enabled only when the pass above found a row with apply-kind 2.
            optApplyKbn(7).Enabled = True
        Else
            optApplyKbn(7).Enabled = False
        End If

        ' With the multi-area switch at 1, options 2 through gintMaxAreaNo are enabled; otherwise
        ' this code leaves them as they are.
        If gintMultiAreaSw = 1 Then
            For k = 2 To gintMaxAreaNo
                optApplyKbn(k).Enabled = True
            Next k
        End If

        ''室名称タイトル
        '***** 再計算ボタン＆判定ボタン 表示非表示
        i = 0
        ' The label arrays are zero-based, so area number i uses element i-1. For example,
        ' gintMaxAreaNo 3 shows elements 1 and 2, while lblHantei3 is hidden for them.
        For i = 2 To gintMaxAreaNo
            lblTitle1(i - 1).Visible = True
            lblTitle2(i - 1).Visible = True
            lblTitle3(i - 1).Visible = True
            lblTitle4(i - 1).Visible = True
            lblHantei1(i - 1).Visible = True
            lblHantei2(i - 1).Visible = True
            lblHantei3(i - 1).Visible = False
        Next i

        ' Multiple areas show panel 0 with mode 0 checked and mintSyousaiDisp 0. A single area
        ' disables mode 0, checks mode 1, sets mintSyousaiDisp to 1 and shows panel 1.
        If gintMultiAreaSw = 1 Then
            mintSyousaiDisp = 0
            optHanteiMode_0.Checked = True
            panHantei_0.Visible = True
            panHantei_1.Visible = False
        Else
            optHanteiMode_0.Enabled = False
            mintSyousaiDisp = 1
            optHanteiMode_1.Checked = True
            panHantei_0.Visible = False
            panHantei_1.Visible = True
        End If

        optZyouji_0.Checked = True

        ' The second option is enabled only when flexOther has rows below its header.
        If flexOther.Rows.Count = 1 Then
            optZyouji_1.Enabled = False
        Else
            optZyouji_1.Enabled = True
        End If

        mintStartSw = 1

        '検索条件の反映
        'Label50 - 50Hz,60Hz
        If L_W.Hz = 50 Then
            lblStatic6_12.Text = "50Hz"
        Else
            lblStatic6_12.Text = "60Hz"
        End If

        'Label50 - 地域
        Select Case L_W.Location
            Case 0
                lblStatic6_13.Text = "１地域"
            Case 1
                lblStatic6_13.Text = "２地域"
            Case 2
                lblStatic6_13.Text = "３地域"
            Case 3
                lblStatic6_13.Text = "４地域"
            Case 4
                lblStatic6_13.Text = "５地域"
            Case 5
                lblStatic6_13.Text = "６地域"
            Case 6
                lblStatic6_13.Text = "７地域"
            Case 7
                lblStatic6_13.Text = "８地域"
        End Select

        '---------------------------------------------------------------------------
        'Label50 - 計画名
        ' DBアクセス用
        gcmd.CommandText = "select * from tblPlan"
        ' Only the first tblPlan row is read. With no rows, plan number 0, an empty name and group
        ' 1 are used. A null PlanGroupNo also falls back to 1, and only a stored group value is
        ' copied into PlanGroupNoPre.
        gdbRD = gcmd.ExecuteReader
        If (gdbRD.HasRows = False) Then
            L_W.PlanNo = 0
            L_W.PlanName = ""
            L_W.PlanGroupNo = 1 '計画名グループ 1:PES 2:Sirocco PAC
        Else
            gdbRD.Read()
            L_W.PlanNo = CShort(gdbRD.Item("PlanNo").ToString)
            L_W.PlanName = gdbRD.Item("PlanName").ToString

            If IsDBNull(gdbRD.Item("PlanGroupNo")) = True Then
                L_W.PlanGroupNo = 1
            Else
                L_W.PlanGroupNo = CShort(gdbRD.Item("PlanGroupNo").ToString)
                'EA部周波数変更
                L_W.PlanGroupNoPre = L_W.PlanGroupNo
            End If
        End If
        gdbRD.Close()

        lblStatic6_21.Text = L_W.PlanName

        '種別
        If Int(L_W.PlanNo / 10#) = 1 Then
            lblStatic6_10.Text = "第一種"
            fraRASA.Visible = True
        ElseIf Int(L_W.PlanNo / 10#) = 2 Then
            lblStatic6_10.Text = "第三種"
            fraRASA.Visible = False
            optRASA_1.Checked = True '第三種
        ElseIf Int(L_W.PlanNo / 10#) = 3 Then
            lblStatic6_10.Text = "第一種 + 第三種"
            fraRASA.Visible = False
            optRASA_1.Checked = True '第三種
        Else
            lblStatic6_10.Text = ""
            fraRASA.Visible = False
            optRASA_1.Checked = True '第三種
        End If


        ' Every tblBukken row is read and the last one's DuctRASA wins. A null value or an empty
        ' table leaves 1, so only a stored 0 checks optRASA_0. Because this runs after the type
        ' branch, it overrides the RASA option set there.
        i = 1
        ' DBアクセス用
        gcmd.CommandText = "select * from tblBukken"

        gdbRD = gcmd.ExecuteReader
        If (gdbRD.HasRows = False) Then
        Else
            While gdbRD.Read()
                If IsDBNull(gdbRD.Item("DuctRASA")) = True Then
                    i = 1
                Else
                    i = CShort(gdbRD.Item("DuctRASA"))
                End If
            End While
        End If
        gdbRD.Close()

        If i = 0 Then
            optRASA_0.Checked = True '第一種
        Else
            optRASA_1.Checked = True '第三種
        End If

        '機器本体区分
        If gIni.intEcoMode = 1 Then
            'eco通変：追加装置
            Str1 = "PES標準"
            ' The plan group picks the connection: group 1 uses the first database, and any other
            ' group uses the second. The same choice is repeated for the next query.
            If L_W.PlanGroupNo = 1 Then  'PES
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
            Else                 'Sirocco Pac
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            End If
            ' Takes the group name from the first row by RecNo whose SetFlg is not 2. If no row
            ' matches, the default text set above is shown; an empty name clears the label, and
            ' any other name is shown in brackets.
            gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate" & " WHERE GroupNo=" & L_W.PlanGroupNo & " AND SetFlg<>2" & " ORDER BY RecNo"
            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
            Do While gdbRDMstHinAuto.Read
                Str1 = Trim(CStr(gdbRDMstHinAuto.Item("GroupName")))
                Exit Do
            Loop
            gdbRDMstHinAuto.Close()
            If Str1 = "" Then
                lblPtn.Text = ""
            Else
                lblPtn.Text = "（" & Str1 & "）"
            End If
        Else
            lblPtn.Text = ""
        End If

        '型番本体区分
        mintOtherFD_Disp = 0 'FDその他在庫管理
        ' Reads Other_Hood and KW_KWC from the first row of the same table, this time without the
        ' SetFlg filter. With no rows, mintOtherFD_Disp stays 0 and mintKW_KWC keeps whatever
        ' value it had.
        If L_W.PlanGroupNo = 1 Then  'PES
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else                 'Sirocco Pac
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate" & " WHERE GroupNo=" & L_W.PlanGroupNo & " ORDER BY RecNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        Do While gdbRDMstHinAuto.Read
            mintOtherFD_Disp = CIntSafty(gdbRDMstHinAuto.Item("Other_Hood").ToString)
            mintKW_KWC = CIntSafty(gdbRDMstHinAuto.Item("KW_KWC").ToString)
            Exit Do
        Loop
        gdbRDMstHinAuto.Close()

        'ECO対応（在庫管理の追加）DGS
        If gIni.intEcoMode = 1 Then

            '## S_FAN試作やめた
            If gIni.intCustomer = 1 Then        'S_FAN
            Else

                'ecoの時の表示仕様変更
                If L_W.PlanGroupNo = 1 Then  'PES
                    ' In eco mode, for a customer other than 1 and plan group 1, the FD display
                    ' flag is forced to 1 whatever the table held.
                    mintOtherFD_Disp = 1 'FDその他在庫管理
                End If

            End If


        End If


        '# 改造可否テーブル読込（FD付は区別しない）
        Call InitKikiBaseFlg()
        ' The device name below reads KikiBaseFlgNew(0) only after these three calls have run for
        ' the current plan group and number.
        Call ReadKikiBaseFlg()

        '## 基本可否テーブル（改造可否、サイズ追加可否確認・基本機器確認)から取得
        Call SetKikiBaseFlg_mdb(L_W.PlanGroupNo, L_W.PlanNo)

        Str1 = ""
        ' The name is built only for a positive plan number. Group 1 with plan 11 or 12 uses the
        ' Qhi material, shape and FD fields; every other plan uses the EA fields. A code with no
        ' matching case adds nothing; for example, Shape_EA 4 adds no shape text. If the material
        ' is unmatched, the text starts with the shape's leading space.
        If L_W.PlanNo > 0 Then

            '------------------------------------------------------
            '   機器名表示
            '------------------------------------------------------

            If L_W.PlanGroupNo = 1 And (L_W.PlanNo = 11 Or L_W.PlanNo = 12) Then
                'PES換気扇
                Select Case KikiBaseFlgNew(0).QhiZai
                    Case 0
                        Str1 = "標準(樹脂)"
                    Case 1
                        Str1 = "ｽﾃﾝﾚｽ"
                End Select
                Select Case KikiBaseFlgNew(0).QhiShape
                    Case 0
                        Str1 &= " 丸形"
                    Case 1
                        Str1 &= " 角形"
                End Select
                If KikiBaseFlgNew(0).QhiFD = 1 Then
                    Str1 &= " (FD付)"
                End If

            Else
                Select Case KikiBaseFlgNew(0).Zai_EA
                    Case 0
                        Str1 = "標準(ｱﾙﾐ・鋼板)"
                    Case 1
                        Str1 = "ｽﾃﾝﾚｽ"
                End Select
                Select Case KikiBaseFlgNew(0).Shape_EA
                    Case 0
                        Str1 &= " 深形"
                    Case 1
                        Str1 &= " 丸形"
                    Case 2
                        Str1 &= " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有)"
                    Case 3
                        Str1 &= " ﾌﾗｯﾄ(防風板)"
                    Case 5
                        Str1 &= " ﾍﾞﾝﾄｷｬｯﾌﾟ"
                    Case 7
                        Str1 &= " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)"
                    Case 8
                        Str1 &= " 防風板ﾌﾗｯﾄ(覆い付)"
                End Select
                Select Case KikiBaseFlgNew(0).Use_EA
                    Case 0
                        Str1 &= " 標準"
                    Case 1
                        Str1 &= " 防音用"
                    Case 2
                        Str1 &= " 薄壁用"
                    Case 6
                        Str1 &= " 平形"
                    Case 7
                        Str1 &= " 寒冷地"
                End Select
                If KikiBaseFlgNew(0).FD_EA = 1 Then
                    Str1 &= " (FD付)"
                End If
            End If
        End If
        lblStatic6_11.Text = Str1

        '---------------------------------------------------------------------------
        '周波数チェンジ後の再計算
        llngRow = 0

        If L_W.Hz_chg = 1 Then

            ' Saves the current message and shows the wait frame. DoEvents lets the message paint
            ' before the long loop, and the saved text is restored afterwards.
            swEndLoop = lblMess.Text

            lblMess.Text = "変更した周波数で、風量を再計算中・・・" & vbCrLf & _
                           "－しばらくお待ち下さい－"

            fraMess.Visible = True
            fraMess.BringToFront()
            System.Windows.Forms.Application.DoEvents()

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Selection data rows start at 3. Column 23 holds the product passed to the lookups
            ' and column 26 the device name.
            For llngRow = 3 To flexSelect.Rows.Count - 1

                strHin = CStr(flexSelect.Item(llngRow, 23))
                strKiki = CStr(flexSelect.Item(llngRow, 26))
                intQty = 0

                k = CIntSafty(flexSelect.Item(llngRow, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg))
                lblTarget.Text = strHin

                'ダクトサイクロンは除外（ｋｗから流量を求めている為)
                If CLngSafty(flexSelect.Item(llngRow, SelectTextMatrixIndex.gcintSelectIdx_DuctSw)) = 1 Then

                    If CIntSafty(flexSelect.Item(llngRow, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg)) = 4 Then
                    Else
                        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                        flexSelect.Row = llngRow
                        Call CalcPQPipe(llngRow, 0)
                    End If
                Else

                    Dim KikiBase_Q As Short = 0
                    Dim zaisitu_EA_Q As Short = 0
                    Dim lngA_Q(15), lngPrs_Q(15) As Single
                    Dim rngQ_Q(15) As Single
                    Dim intMaxNum_Q(15) As Short

                    ' Other rows get 16-entry per-material arrays from Get_Q_HinS1New, indexed by
                    ' column 50 minus 1, so a stored 0 gives -1 and skips the update. Columns 16
                    ' to 18 are replaced only when that entry's pressure is non-zero and its max
                    ' number is 1, each multiplied by the Daisu quantity. For example, an entry of
                    ' 1.25 with quantity 2 writes 2.50.
                    Call Get_Q_HinS1New(strHin, strKiki, lngA_Q, lngPrs_Q, rngQ_Q, intMaxNum_Q, KikiBase_Q)

                    zaisitu_EA_Q = CShort(flexSelect.Item(llngRow, 50) - 1)

                    If zaisitu_EA_Q <> -1 Then
                        If lngPrs_Q(zaisitu_EA_Q) <> 0 And intMaxNum_Q(zaisitu_EA_Q) = 1 Then
                            intQty = CIntSafty(flexSelect.Item(llngRow, SelectTextMatrixIndex.gcintSelectIdx_Daisu))

                            flexSelect.Item(llngRow, 16) = Format((lngA_Q(zaisitu_EA_Q) * intQty), "0.00")
                            flexSelect.Item(llngRow, 17) = Format((lngPrs_Q(zaisitu_EA_Q) * intQty), "0.00")
                            flexSelect.Item(llngRow, 18) = Format((rngQ_Q(zaisitu_EA_Q) * intQty), "0.00")
                        End If
                    End If


                End If

                ' Resets the outputs for each row so values from the previous row do not carry
                ' into GetPow_MstHinSPEC.
                Ret = 0
                intKei = 0
                AfterFig = ""

                intMaisuAll = 0
                intMaisu = CShort(flexSelect.Item(llngRow, 50)) '台数取得するように変更
                Call GetPow_MstHinSPEC(strHin, intMaisu, AfterFig, intMaisuAll, Ret, intKei, 100)

                ' Column 34 gets Ret as returned, and column 35 gets intKei formatted with no
                ' decimals, so 12.6 shows as 13.
                flexSelect.Item(llngRow, 34) = Ret
                flexSelect.Item(llngRow, 35) = Format(intKei, "0")

            Next llngRow
            fraMess.Visible = False
            Me.Cursor = System.Windows.Forms.Cursors.Default

            lblMess.Text = swEndLoop
            lblTarget.Text = ""

            ' Returns the current row to the first data row and clears the flag so the
            ' recalculation does not repeat, then CalcEffect runs on the updated columns.
            flexSelect.Row = 3

            L_W.Hz_chg = 0
            Call CalcEffect()

        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default


        Dim strKikiName As String
        strKikiName = ""
        ' Each selection row's column 28 gets GetHood_OEM of its trimmed device name from column
        ' 26.
        For llngRow = 3 To flexSelect.Rows.Count - 1
            strKikiName = Trim(CStr(flexSelect.Item(llngRow, 26)))
            flexSelect.Item(llngRow, 28) = GetHood_OEM(strKikiName)
        Next llngRow

        ' Same for the other tab, where the name is in column 9 and the result goes to column 11,
        ' starting at row 1.
        For llngRow = 1 To flexOther.Rows.Count - 1
            strKikiName = Trim(CStr(flexOther.Item(llngRow, 9)))
            flexOther.Item(llngRow, 11) = GetHood_OEM(strKikiName)
        Next llngRow


        '機器名が2種以上の時
        If flexSelect.Rows.Count = 3 Then

        Else

            Dim typStyle_Red As C1.Win.C1FlexGrid.CellStyle
            Dim typRange_Red As C1.Win.C1FlexGrid.CellRange

            typStyle_Red = flexSelect.Styles.Add("Red")
            typStyle_Red.ForeColor = Color.Red

            typRange_Red = flexSelect.GetCellRange(3, 28, flexSelect.Rows.Count - 1, 28)
            typRange_Red.Style = typStyle_Red

        End If

        ' その他タブの機器名が2種類以上の場合、赤表示に
        If flexOther.Rows.Count = 1 Then    ' その他に行がない
        Else
            '機名が複数の場合 赤表示
            Dim typStyle_Red_1 As C1.Win.C1FlexGrid.CellStyle
            Dim typRange_Red_1 As C1.Win.C1FlexGrid.CellRange

            typStyle_Red_1 = flexOther.Styles.Add("Red")
            typStyle_Red_1.ForeColor = Color.Red

            ' All of column 11 from row 1 down in flexOther turns red whenever it has any data
            ' row.
            typRange_Red_1 = flexOther.GetCellRange(1, 11, flexOther.Rows.Count - 1, 11)
            typRange_Red_1.Style = typStyle_Red_1

        End If

        Call chkHanreiLabel()

        ' The Org grids take the same dimensions as the live grids and receive every cell of the
        ' data rows, from row 3 for selection and row 1 for other. Header rows are not copied.
        flexSelectOrg.Cols.Count = flexSelect.Cols.Count
        flexSelectOrg.Rows.Count = flexSelect.Rows.Count

        j = 0
        For lngCnt = 3 To flexSelect.Rows.Count - 1
            For j = 0 To flexSelect.Cols.Count - 1
                flexSelectOrg.Item(lngCnt, j) = flexSelect.Item(lngCnt, j)
            Next
        Next

        flexOtherOrg.Cols.Count = flexOther.Cols.Count
        flexOtherOrg.Rows.Count = flexOther.Rows.Count
        For lngCnt = 1 To flexOther.Rows.Count - 1
            For j = 0 To flexOther.Cols.Count - 1
                flexOtherOrg.Item(lngCnt, j) = flexOther.Item(lngCnt, j)
            Next
        Next

        Return True

    End Function

End Class
