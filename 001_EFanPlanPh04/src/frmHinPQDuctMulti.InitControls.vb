' Sets up the multi-duct P–Q input form and pushes its results back to the unit selection form
' (frmHinban). InitilizeControls gathers the separately designed text boxes and buttons into
' indexed arrays, fills the three duct-type combo boxes and sets input lengths. It also builds the
' fixed layout of the calculation grid, whose four blocks each end in a formula row summed into
' Pr. ApplyData reads the airflow in lblQ1 and the grille count on frmHinban, derives the ducted
' airflow and the effective-area factor, passes them to UpdateDuctPipeData and writes formatted
' totals into frmHinban's labels. InitilizeControls must run before anything that indexes
' txtInput, cmdQhi or cmdNoti, and ApplyData itself reads cmdNoti(0).
Imports C1.Win.C1FlexGrid

Partial Public Class frmHinPQDuctMulti
    Inherits System.Windows.Forms.Form

    '***************************************************************************************
    '　機能：各コントロール配列化する
    '　備考：
    '　更新：2005/06/07 v3.31追加
    '***************************************************************************************
    Public Sub InitilizeControls()

        ' Fills the txtInput array so that later code can address the 13 boxes by index; every
        ' txtInput(n) use below depends on these assignments.
        txtInput(0) = txtInput_0
        txtInput(1) = txtInput_1
        txtInput(2) = txtInput_2
        txtInput(3) = txtInput_3
        txtInput(4) = txtInput_4
        txtInput(5) = txtInput_5
        txtInput(6) = txtInput_6
        txtInput(7) = txtInput_7
        txtInput(8) = txtInput_8
        txtInput(9) = txtInput_9
        txtInput(10) = txtInput_10
        txtInput(11) = txtInput_11
        txtInput(12) = txtInput_12

        'ﾌﾚﾑ右上の吸込み吹出しﾎﾞﾀﾝ
        cmdQhi(0) = cmdRA     '吸い込み
        cmdQhi(1) = cmdSA     '吹き出し

        '計算ボタン
        cmdNoti(0) = cmdCalc_0
        cmdNoti(1) = cmdCalc_1
        cmdNoti(2) = cmdCalc_2
        cmdNoti(3) = cmdCalc_3
        cmdNoti(4) = cmdCalc_4
        cmdNoti(5) = cmdCalc_5
        cmdNoti(6) = cmdCalc_6
        cmdNoti(7) = cmdCalc_7
        cmdNoti(8) = cmdCalc_8
        cmdNoti(9) = cmdCalc_9

        ' Loop counter and inclusive row/column bounds, reused for each merged range passed to
        ' GetCellRange in the grid block below.
        Dim intRow As Short
        Dim objRange As CellRange
        Dim intCol1, intCol2, intRow1, intRow2 As Short

        'ダクト種類
        setDuctSyurui(L_W.PlanGroupNo, cboSyu_0, lstSyurui)
        ' All three duct-type combos get the same list for the current plan group, with lstSyurui
        ' passed along each time.
        setDuctSyurui(L_W.PlanGroupNo, cboSyu_1, lstSyurui)
        setDuctSyurui(L_W.PlanGroupNo, cboSyu_2, lstSyurui)

        ' Overwrites item 0 of each combo, so setDuctSyurui must have added at least one item;
        ' that first entry becomes the choice for entering λ and ζ directly.
        cboSyu_0.Items(0) = "その他(λ、ζ値を直接入力)"
        cboSyu_1.Items(0) = "その他(λ、ζ値を直接入力)"
        cboSyu_2.Items(0) = "その他(λ、ζ値を直接入力)"

        ' Only boxes 0, 1, 4, 5, 8 and 9 are enabled here; the others keep the Enabled state they
        ' already have.
        txtInput(0).Enabled = True
        txtInput(1).Enabled = True
        txtInput(4).Enabled = True
        txtInput(5).Enabled = True
        txtInput(8).Enabled = True
        txtInput(9).Enabled = True

        ' Lengths repeat in groups of four (5, 5, 7, 2) for boxes 0–3, 4–7 and 8–11, and box 12
        ' allows 6; for example, box 2 accepts at most 7 characters.
        txtInput(0).MaxLength = 5
        txtInput(1).MaxLength = 5
        txtInput(2).MaxLength = 7
        txtInput(3).MaxLength = 2
        txtInput(4).MaxLength = 5
        txtInput(5).MaxLength = 5
        txtInput(6).MaxLength = 7
        txtInput(7).MaxLength = 2
        txtInput(8).MaxLength = 5
        txtInput(9).MaxLength = 5
        txtInput(10).MaxLength = 7
        txtInput(11).MaxLength = 2
        txtInput(12).MaxLength = 6

        '計算表
        With flexDuctCalc
            ' 35 rows by 7 columns, with the first four columns fixed as label columns (section,
            ' item, unit, reference number) and columns 4–6 holding values; no rows are fixed, so
            ' header rows 0–2 scroll with the body.
            .Rows.Count = 35
            .Cols.Count = 7
            .Rows.Fixed = 0
            .Cols.Fixed = 4

            ' Widths scale with lblDummy's width; for a 10-pixel label, column 1 gets 80 pixels
            ' and column 3 gets CInt(23) = 23 pixels.
            .Cols(0).WidthDisplay = lblDummy.Width * 4
            .Cols(1).WidthDisplay = lblDummy.Width * 8
            .Cols(2).WidthDisplay = CInt(lblDummy.Width * 4.2)
            .Cols(3).WidthDisplay = CInt(lblDummy.Width * 2.3)
            .Cols(4).WidthDisplay = CInt(lblDummy.Width * 3.5)
            .Cols(5).WidthDisplay = CInt(lblDummy.Width * 3.5)
            .Cols(6).WidthDisplay = CInt(lblDummy.Width * 4.2)

            ' Zero height hides row 18, which lies between the secondary-duct block (rows 9–17)
            ' and the primary-duct block (rows 19–27).
            .Rows(18).HeightDisplay = 0

            .SetData(0, 4, "部屋名")
            .SetData(1, 6, "本体吸込み")

            ' Each block lists its inputs numbered from (1) in column 3 and ends in a formula row:
            ' indoor terminal rows 3–8 (ｲ), secondary duct 9–17 (ﾛ), primary duct 19–27 (ﾊ),
            ' outdoor terminal 28–33 (ﾆ); row 34 sums them as Pr.
            .SetData(3, 0, "室内端末")
            .SetData(3, 1, "風量 Ｑ")
            .SetData(3, 2, "(m3/h)")
            .SetData(3, 3, "(1)")
            .SetData(4, 1, "ダクト径 Ｄ")
            .SetData(4, 2, "(m)")
            .SetData(4, 3, "(2)")
            .SetData(5, 1, "基準風量 Ｑｓ")
            .SetData(5, 2, "(m3/h)")
            .SetData(5, 3, "(3)")
            .SetData(6, 1, "基準動圧 Ｐｖ")
            .SetData(6, 2, "(Pa)")
            .SetData(6, 3, "(4)")
            .SetData(7, 1, "室内端末 ζ")
            .SetData(7, 2, "")
            .SetData(7, 3, "(5)")
            .SetData(8, 0, "           (ｲ)")
            .SetData(8, 1, "=(5)×(4)×[(1)/(3)]^2")

            ' The numbering differs between blocks: in the terminal blocks D is (2) and Qs is (3),
            ' while in the duct blocks Qs is (2) and D is (3), matching the references in rows 17
            ' and 27.
            .SetData(9, 0, "２次ダクト")
            .SetData(9, 1, "風量 Ｑ")
            .SetData(9, 2, "(m3/h)")
            .SetData(9, 3, "(1)")
            .SetData(10, 1, "基準風量 Ｑｓ")
            .SetData(10, 2, "(m3/h)")
            .SetData(10, 3, "(2)")
            .SetData(11, 1, "ダクト径 Ｄ")
            .SetData(11, 2, "(m)")
            .SetData(11, 3, "(3)")
            .SetData(12, 1, "基準動圧 Ｐｖ")
            .SetData(12, 2, "(Pa)")
            .SetData(12, 3, "(4)")
            .SetData(13, 1, "ダクト長さ L")
            .SetData(13, 2, "(m)")
            .SetData(13, 3, "(5)")
            .SetData(14, 1, "摩擦係数 λ")
            .SetData(14, 2, "")
            .SetData(14, 3, "(6)")
            .SetData(15, 1, "曲り部のζB")
            .SetData(15, 2, "")
            .SetData(15, 3, "(7)")
            .SetData(16, 1, "曲りの個数")
            .SetData(16, 2, "")
            .SetData(16, 3, "(8)")
            .SetData(17, 0, "          (ﾛ)")
            .SetData(17, 1, "=[(6)×(5)/(3)+(7)×(8)]×(4)×[(1)/(2)]^2")

            .SetData(19, 0, "１次ダクト")
            .SetData(19, 1, "風量 Ｑ")
            .SetData(19, 2, "(m3/h)")
            .SetData(19, 3, "(1)")
            .SetData(20, 1, "基準風量 Ｑｓ")
            .SetData(20, 2, "(m3/h)")
            .SetData(20, 3, "(2)")
            .SetData(21, 1, "ダクト径 Ｄ")
            .SetData(21, 2, "(m)")
            .SetData(21, 3, "(3)")
            .SetData(22, 1, "基準動圧 Ｐｖ")
            .SetData(22, 2, "(Pa)")
            .SetData(22, 3, "(4)")
            .SetData(23, 1, "ダクト長さ L")
            .SetData(23, 2, "(m)")
            .SetData(23, 3, "(5)")
            .SetData(24, 1, "摩擦係数 λ")
            .SetData(24, 2, "")
            .SetData(24, 3, "(6)")
            .SetData(25, 1, "曲り部のζB")
            .SetData(25, 2, "")
            .SetData(25, 3, "(7)")
            .SetData(26, 1, "曲りの個数")
            .SetData(26, 2, "")
            .SetData(26, 3, "(8)")
            .SetData(27, 0, "          (ﾊ)")
            .SetData(27, 1, "=[(6)×(5)/(3)+(7)×(8)]×(4)×[(1)/(2)]^2")

            .SetData(28, 0, "室外端末")
            .SetData(28, 1, "風量 Ｑ")
            .SetData(28, 2, "(m3/h)")
            .SetData(28, 3, "(1)")
            .SetData(29, 1, "ダクト径 Ｄ")
            .SetData(29, 2, "(m)")
            .SetData(29, 3, "(2)")
            .SetData(30, 1, "基準風量 Ｑｓ")
            .SetData(30, 2, "(m3/h)")
            .SetData(30, 3, "(3)")
            .SetData(31, 1, "基準動圧 Ｐｖ")
            .SetData(31, 2, "(Pa)")
            .SetData(31, 3, "(4)")
            .SetData(32, 1, "室内端末 ζ")
            .SetData(32, 2, "")
            .SetData(32, 3, "(5)")
            .SetData(33, 0, "           (ﾆ)")
            .SetData(33, 1, "=(5)×(4)×[(1)/(3)]^2")

            .SetData(34, 1, "Pr=(ｲ)+(ﾛ)+(ﾊ)+(ﾆ)")

            ' Editing and sorting are turned off, so the grid only displays values that code
            ' writes into it.
            .SelectionMode = SelectionModeEnum.Cell
            .FocusRect = FocusRectEnum.None
            .AllowMerging = AllowMergingEnum.Spill
            .Cols(0).AllowMerging = True
            .Cols(1).AllowMerging = True
            .Cols(2).AllowMerging = True
            .Cols(3).AllowMerging = True
            .AllowEditing = False
            .AllowSorting = AllowSortingEnum.None

            'セル結合
            .AllowMerging = AllowMergingEnum.None
            ' The final merge mode is Custom, so only the ranges in MergedRanges merge; clearing
            ' the list first keeps a repeated call from stacking duplicate ranges.
            .AllowMerging = AllowMergingEnum.Custom
            .MergedRanges.Clear()

            intCol1 = 0
            intCol2 = 0
            intRow1 = 0
            intRow2 = 0

            '部屋名
            intCol1 = 4
            intCol2 = 6
            intRow1 = 0
            intRow2 = 0
            ' Merges row 0 across value columns 4–6 so that the room-name header spans all three.
            objRange = .GetCellRange(intRow1, intCol1, intRow2, intCol2)
            .MergedRanges.Add(objRange)

            .Cols(4).TextAlign = TextAlignEnum.CenterCenter
            .Cols(5).TextAlign = TextAlignEnum.CenterCenter
            .Cols(6).TextAlign = TextAlignEnum.CenterCenter

            intCol1 = 0
            intCol2 = 3
            intRow1 = 0
            intRow2 = 2
            ' Rows 0–2 of the four label columns form one merged block above the table body.
            objRange = .GetCellRange(intRow1, intCol1, intRow2, intCol2)
            .MergedRanges.Add(objRange)

            '１次ダクト以降
            intCol1 = 4
            intCol2 = 6
            intRow1 = 19
            intRow2 = 34
            ' Rows 19–34 each merge their three value columns, giving one value cell per row for
            ' the primary duct, outdoor terminal and Pr rows.
            For intRow = intRow1 To intRow2
                objRange = .GetCellRange(intRow, intCol1, intRow, intCol2)
                .MergedRanges.Add(objRange)
            Next intRow

            ' Column 6 merges vertically over rows 4–17, forming one tall cell beside the
            ' indoor-terminal and secondary-duct inputs; row 3 stays separate.
            intCol1 = 6
            intCol2 = 6
            intRow1 = 4
            intRow2 = 17
            objRange = .GetCellRange(intRow1, intCol1, intRow2, intCol2)
            .MergedRanges.Add(objRange)

            '計算式の行
            intCol1 = 1
            ' Each formula row (8, 17, 27, 33) merges columns 1–3 so the formula text spans the
            ' unit and number columns; intCol1 and intCol2 keep 1 and 3 for the next three ranges.
            intCol2 = 3
            intRow1 = 8
            intRow2 = 8
            objRange = .GetCellRange(intRow1, intCol1, intRow2, intCol2)
            .MergedRanges.Add(objRange)

            intRow1 = 17
            intRow2 = 17
            objRange = .GetCellRange(intRow1, intCol1, intRow2, intCol2)
            .MergedRanges.Add(objRange)

            intRow1 = 27
            intRow2 = 27
            objRange = .GetCellRange(intRow1, intCol1, intRow2, intCol2)
            .MergedRanges.Add(objRange)

            intRow1 = 33
            intRow2 = 33
            objRange = .GetCellRange(intRow1, intCol1, intRow2, intCol2)
            .MergedRanges.Add(objRange)
        End With

        ' txtZeta is aligned to lblP's left edge, starts hidden, and has the input method editor
        ' turned off.
        With txtZeta
            .Left = lblP.Left
            .Visible = False
            .ImeMode = System.Windows.Forms.ImeMode.Off
        End With

        With txtZetaA1
            ' Both ζ result boxes are read-only, so their contents come only from code.
            .ReadOnly = True
        End With

        With txtZetaA2
            .ReadOnly = True
        End With

        ' The device-list checkbox always starts unchecked; it is shown only when eco mode is 1,
        ' and even then it is disabled for plan group 1.
        With chkKikiListPes
            .Checked = False
            If gIni.intEcoMode = 1 Then
                .Visible = True
                If L_W.PlanGroupNo = 1 Then
                    .Enabled = False
                Else
                    .Enabled = True
                End If
            Else
                .Visible = False
            End If
        End With

    End Sub

#Region " データ反映"
    '***************************************************************************************
    '　機能：入力値と選定条件を合わせて変数に反映、記録する（機器システム情報に反映する）
    '　入力：
    '　出力：
    '　備考：
    '　更新：2005/06/15 v3.31追加
    '***************************************************************************************
    Private Function ApplyData() As Boolean

        ' i is used as the grille count read from frmHinban and multiplies every airflow in this
        ' function.
        Dim i As Short
        Dim intHz As Short              '周波数
        Dim sngEffSP As Single          '有効面積％（パイプファンは100にする）
        Dim sngDuctQ As Single          '風量
        Dim strHinban As String         '品番

        'グリル枚数
        i = CIntSafty(frmHinban.lblDaisu.Text)


        ' Only the part of the product number returned by GetMainPN is passed to GetEffect.
        strHinban = lblHinban.Text : strHinban = GetMainPN(strHinban)       '先頭から"－"まで
        intHz = L_W.Hz

        ' Type 13 units scale the exhaust airflow by the effective-area factor from GetEffect with
        ' kind 0; every other path uses a factor of 1.
        If mintKikiType = 13 Then

            Dim eArianeKind As Short

            eArianeKind = 0
            sngEffSP = GetEffect(strHinban, eArianeKind)

            If mintMode = 0 Then        '排気
                ' For example, lblQ1 = 25.5, i = 2 and a factor of 0.8 give 40.8, which is
                ' formatted to "40.80" and stored back as a Single.
                sngDuctQ = Format(CSngSafty(lblQ1.Text) * i * sngEffSP, "0.00")
            Else                        '給気
                sngDuctQ = 0
            End If

        Else

            ' The two zero-output cases are tested first; only when neither applies is the airflow
            ' lblQ1 × i, e.g. 30 × 3 = 90.
            If IsPaipe_All_In(mintKikiFlg_N) = 1 Then         '紐づけにより、ｴｱｰｶｰﾃﾝにつながる
                sngDuctQ = 0
                sngEffSP = 1

            ElseIf IsTen_In(mintKikiFlg_N) = 1 And mintMode = 1 Then      'パイプファンの隠ぺい給気時は,出力は0
                sngDuctQ = 0
                sngEffSP = 1

            Else
                sngDuctQ = CSngSafty(lblQ1.Text) * i
                sngEffSP = 1
            End If
        End If

        '隠蔽記録をフラグN形式で持つ
        UpdateDuctPipeData(sngDuctQ, sngEffSP)

        '機器システム情報のラベルに機器の有効風量（入力値の合計）を表示する
        If IsPaipe_All_In(mintKikiFlg_N) = 1 Then    'パイプファンは入力値の合計で示す
            ' This branch is tested before the type-13 case, the reverse of the order used above,
            ' so a type-13 unit that also meets IsPaipe_All_In shows 0.00 here whatever sngDuctQ
            ' holds.
            frmHinban.lblQOut.Text = "0.00"
            frmHinban.lblQ.Text = "0.00"                'ダクト前と給気時は０、排気時は最終出力値
            frmHinban.lblQIn.Text = Format(CSngSafty(lblQ1.Text) * i, "0.00")
        ElseIf mintKikiType = 13 Then                                                     'ｴｱｰｶｰﾃﾝ時（小計算用の10/13）
            If mintMode = 0 Then    '排気
                frmHinban.lblQOut.Text = Format(CSngSafty(lblQ1.Text) * i, "0.00")
                frmHinban.lblQ.Text = Format(sngDuctQ, "0.00")                          'ダクト前は計算値
            Else                    '給気
                ' In supply mode, type 13 writes only lblQIn; lblQOut and lblQ keep the text they
                ' already had.
                frmHinban.lblQIn.Text = Format(CSngSafty(lblQ1.Text) * i, "0.00")
            End If
        ElseIf IsTen_In(mintKikiFlg_N) = 1 And mintMode = 1 Then         'パイプファンの隠ぺい給気時は,出力は0
            frmHinban.lblQOut.Text = "0.00"
            frmHinban.lblQ.Text = "0.00"                'ダクト前と給気時は０、排気時は最終出力値
            frmHinban.lblQIn.Text = Format(CSngSafty(lblQ1.Text) * i, "0.00")

        Else

            ' In this branch sngDuctQ equals lblQ1 × i, so lblQOut and lblQ show the same figure
            ' and inflow is zero.
            frmHinban.lblQOut.Text = Format(CSngSafty(lblQ1.Text) * i, "0.00")
            frmHinban.lblQ.Text = Format(sngDuctQ, "0.00")                          'ダクト前は計算値
            frmHinban.lblQIn.Text = "0.00"
        End If

        '備考
        frmHinban.txtNoch.Text = gstrNoch
        'Ver.5 5/10修正
        If cmdNoti(0).Text = "計算開始" Then frmHinban.txtNoch.Text = ""

        '小口径ダクトラベル表示
        frmHinban.lblDuct.Visible = True

        '小口径ダクト隠蔽削除（消去）ボタンをみえるます
        frmHinban.cmdDuctDel.Visible = True

        'グリルをそのタグ欄にいれる
        '（隠ぺい削除や、隠ぺい計算値反映時は、自動的にもう一回算出する)
        frmHinban.lblDuct.Tag = mintGrilleCnt

        ' Every path reaches this line, so the function has no branch that returns False.
        Return True

    End Function

#End Region

#Region " 画面の初期処理"

    ''' <summary>
    ''' A click on the first duct-type combo runs no code in this handler.
    ''' </summary>
    Private Sub cboSyu_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSyu_0.Click


    End Sub

#End Region

End Class
