' Shows the part numbers, airflow figures and ventilation check for the row picked in this form's
' part-number grid, and keeps them in step with the unit-count control. A grid click, or a cell
' entry routed to the same handler, fills the three part-number labels and the outlet, effective
' and inlet airflow labels. Each airflow label stores its per-unit value in Tag and the per-unit
' value times the count in Text. Changing the count rescales from those Tags. Both paths end in
' calNeed, which compares the area's required airflow with the effective airflow the area would
' have with this selection. The duct-delete button rebuilds the same labels from the current row.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------
    '   選択した部屋の品番を表示する
    '
    '   Args:  N/A
    '   Return:    N/A
    '   Date:  2008/**/**
    '   Update: 06/04/21 金物追加（後１つ分）
    '           09/02/12 要素６番追加（部屋の必要換気風量（計算後））
    '           13/08/28 追記する機器の切り替え
    '---------------------------------------------------------------

    Private Sub frmHinban_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'イニシャライズ
        InitilizeControls()

        Me.Tag = "Initialize"

    End Sub

    Private Sub txtMax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub flexHinban_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flexHinban.Click

        '-------------------------------------------------
        '   一覧選択時の処理
        '   　各部分の表示とメインフォームの調整
        '
        '   Date:   20/11/16(VSTO対応)
        '-------------------------------------------------

        Dim intT, intW As Short
        Dim dblQ As Single
        Dim dblQIn As Single

        Dim strPicFile(3) As String

        intW = 0

        If flexHinban.Row < 1 Then Exit Sub

        '２パート表示の場合、追加の一覧選択は無効(clickマクロ)
        If mintSenSw = 1 Or mintSenSw = 2 Then
        Else
            ' Outside selection modes 1 and 2, a visible lblDuct means the two-part display is
            ' active, so further picks are ignored until cmdDuctDel_Click hides it.
            If lblDuct.Visible = True Then Exit Sub
        End If

        '品番に文字がない場合、カウントバイパス
        If Trim(flexHinban(flexHinban.Row, 5)) = "" Then
            'まったく風量がない場合は品番の表示をしない
            If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0)) = True Then
                ' A null airflow cell counts as zero. A row with a blank part number and zero
                ' outlet and inlet airflow is skipped, and every label keeps its previous value.
                dblQ = 0
            Else
                dblQ = CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0))
            End If

            If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1)) = True Then
                dblQIn = 0
            Else
                dblQIn = CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1))
            End If

            '品番未指定でQ=０の場合は次へ行く。
            If dblQ = 0 And dblQIn = 0 Then Exit Sub

            ' intW = 1 marks a row with no part number but some airflow: its airflow is still
            ' shown and counted, but the part-number labels, hardware buttons and pictures are
            ' left untouched.
            intW = 1
        End If

        '品番に文字がない場合、次へ行く。
        If intW = 1 Then
        Else
            ' Columns 5, 8 and 11 hold the row's three part numbers.
            lblHinban_0.Text = CStr(flexHinban(flexHinban.Row, 5))
            lblHinban_1.Text = CStr(flexHinban(flexHinban.Row, 8))
            lblHinban_2.Text = CStr(flexHinban(flexHinban.Row, 11))
        End If

        '風量表示
        If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0)) = True Then
            lblQOut.Text = "0.00"
        Else
            lblQOut.Text = CStr(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0))
        End If

        If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ)) = True Then
            lblQ.Text = "0.00"
        Else
            lblQ.Text = CStr(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ))
        End If

        If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1)) = True Then
            lblQIn.Text = "0.00"
        Else
            lblQIn.Text = CStr(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1))
        End If

        If CIntSafty(lblDaisu.Text) = 0 Then lblDaisu.Text = CStr(NumDai.Value)

        ' The Tags keep the per-unit airflow so NumDai_ValueChanged can rescale later. Text then
        ' becomes per-unit times count: 12.5 with a count of 2 shows 25.00.
        lblQOut.Tag = lblQOut.Text
        lblQ.Tag = lblQ.Text
        lblQIn.Tag = lblQIn.Text

        lblQOut.Text = Format(CSngSafty(lblQOut.Text) * CSngSafty(lblDaisu.Text), "0.00")
        lblQ.Text = Format(CSngSafty(lblQ.Text) * CSngSafty(lblDaisu.Text), "0.00")
        lblQIn.Text = Format(CSngSafty(lblQIn.Text) * CSngSafty(lblDaisu.Text), "0.00")

        ' If this raises NumDai_ValueChanged, that handler recomputes the same totals from the
        ' Tags just set, so the labels end the same either way.
        NumDai.Value = CDec(lblDaisu.Text)

        Call calNeed()


        '品番に文字がない場合、次へ行く。
        If intW = 1 Then
        Else
            '金物のcmd設定（リセット後）(複数にする)
            For intT = 0 To 2
                ' All three buttons are disabled first, so a button enabled for the previous row
                ' does not stay enabled when this row lacks that part.
                cmdHontai(intT).Enabled = False
            Next intT

            For intT = 0 To 2
                If Trim(lblHinban(intT).Text) <> "" Then

                    cmdHontai(intT).Enabled = True

                End If
            Next intT

            ' The second button is also enabled when the second label's Tag is non-blank, even if
            ' its text is blank.
            If Trim(lblHinban(1).Tag) <> "" Then
                cmdHontai(1).Enabled = True
            End If

            '2010/08/31 新しい設定品番は拡張性考慮外
            For intT = 0 To 2
                strPicFile(intT) = SetPicFile(lblHinban(intT).Text)
            Next intT

            For intT = 0 To 2
                'フェイルセーフ
                On Error Resume Next

                ' An empty path from SetPicFile clears the picture. Load errors are skipped by
                ' Resume Next, and normal error handling is restored after each item.
                If strPicFile(intT) = "" Then
                    leadHinban(intT).Bitmap = 0
                Else
                    leadHinban(intT).Load(strPicFile(intT), 24, 1, 1)
                End If

                'フェイルセーフ解除
                On Error GoTo 0
            Next intT
        End If

        chkWire.Visible = False

    End Sub

    Private Sub flexHinban_EnterCell1(sender As Object, e As EventArgs) Handles flexHinban.EnterCell
        ' When gintPictSw is 1, entering a cell does nothing. Otherwise moving into a cell, for
        ' example by keyboard, shows the row exactly as a click does.
        If gintPictSw = 1 Then Exit Sub

        'EnterCellのイベントは左クリックに吸収する
        flexHinban_ClickEvent(flexHinban, New EventArgs)
    End Sub

    Private Sub NumDai_ValueChanged(sender As Object, e As EventArgs) Handles NumDai.ValueChanged
        '-----------------------------------------------
        '   『台数』の変更をトリガーにデータを更新する
        '
        '   Date:   20/11/16(新規)
        '-----------------------------------------------

        lblDaisu.Text = NumDai.Value
        txtMax.Text = NumDai.Value

        ' Totals are rebuilt from the per-unit Tags, not from the current Text, so repeated
        ' changes never compound: 12.5 per unit going from 2 to 3 units gives 37.50, not 75.00.
        lblQOut.Text = Format(CSngSafty(lblQOut.Tag) * CSngSafty(NumDai.Value), "0.00")
        lblQ.Text = Format(CSngSafty(lblQ.Tag) * CSngSafty(NumDai.Value), "0.00")
        lblQIn.Text = Format(CSngSafty(lblQIn.Tag) * CSngSafty(NumDai.Value), "0.00")

        Call calNeed()

    End Sub

    ''' <summary>
    ''' Does nothing when gintHinbanSw is 1. Otherwise it reads the row currently selected in
    ''' frmMain.flexSelect, so it depends on that grid's selection.
    ''' </summary>
    Private Sub calNeed()

        Dim intAreaNo As Short = 0
        Dim sglQ0 As Single
        Dim sglQ1 As Single
        Dim sglQ2 As Single
        Dim sglQ3 As Single
        Dim sglQ4 As Single

        '2016/6/7 ｇKiki
        If gintHinbanSw = 1 Then Exit Sub

        Select Case mintKikiFlg
            ' For these equipment flags, only the row's own required airflow (column 14 of the
            ' main grid) is shown, and the comparison labels are hidden.
            Case 1, 2, 13, 21 To 26
                lblNeed.Text = frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 14)
                lblNQ0.Text = "必要換気風量①："
                lblNQ1.Visible = False
                lblNeed2.Visible = False
                lblNT1.Visible = False
                lblNQ2.Visible = False
                lblNeed3.Visible = False
                lblNT2.Visible = False
                lblHantei.Visible = False

            Case Else
                intAreaNo = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_AreaNo))

                '2013/05/15 追加
                If intAreaNo = 0 Then
                    ' Area number 0 is treated as area 1, because Area_Data is indexed by area
                    ' number minus one.
                    intAreaNo = 1
                End If

                lblNQ0.Text = "全体の必要換気風量①："

                lblNeed.Text = Format(Area_Data(intAreaNo - 1).NeedQ, "0.00")
                ' The value is padded with seven spaces before AnsiRightB takes 7 bytes, so
                ' shorter values line up on the right.
                lblNeed.Text = AnsiRightB("       " & lblNeed.Text, 7)

                ' Format returns text, which is converted back to Single here, so the area's
                ' effective airflow is rounded to two decimals.
                sglQ0 = Format(Area_Data(intAreaNo - 1).EffectQ, "0.00")

                sglQ1 = CSngSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_EffectQ))
                sglQ2 = CSngSafty(lblQ.Text)

                ' This is the estimated area airflow with this selection replacing the main grid
                ' row's current contribution. For example, area 90, row 20 and new total 35 give
                ' 105.
                sglQ3 = sglQ0 - sglQ1 + sglQ2

                lblNQ1.Visible = True
                lblNeed2.Text = Format(sglQ3, "0.00")
                lblNeed2.Text = AnsiRightB("       " & lblNeed2.Text, 7)

                lblNT1.Visible = True
                lblNQ2.Visible = True

                sglQ4 = CSngSafty(lblNeed.Text) - CSngSafty(lblNeed2.Text)

                ' A negative difference is a surplus (余剰), shown as its absolute value in blue.
                ' Zero or positive is a shortage (不足) in red. With need 100 and estimate 105 the
                ' panel shows 余剰 5.00.
                If sglQ4 < 0 Then
                    sglQ4 = sglQ4 * -1
                    lblHantei.Text = "余剰"
                    lblHantei.ForeColor = Color.Blue
                Else
                    lblHantei.Text = "不足"
                    lblHantei.ForeColor = Color.Red
                End If

                lblNeed3.Text = Format(sglQ4, "0.00")
                lblNeed3.Text = AnsiRightB("       " & lblNeed3.Text, 7)

                lblNT2.Visible = True

                lblHantei.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Shows cmdLouver when the master table has a non-blank LVType for the trimmed part number in
    ''' lblHinbanPN.
    ''' </summary>
    Private Sub chkLouver()

        Dim strWork As String
        Dim strHinban As String

        strHinban = Trim(lblHinbanPN.Text)

        ' メインコマンド用のSQL文を設定

        '20190531－
        gcmdMst.Parameters.Clear()
        gcmdMst.CommandText = "select LVType from MstHinS0New WHERE MainPN = ?"
        gcmdMst.Parameters.AddWithValue("@MainPN", strHinban)
        ' When gintHinbanSw is 0, only rows flagged Flg_Jouji=1 are searched. This filter must be
        ' appended before ORDER BY, which has to end the statement.
        If gintHinbanSw = 0 Then
            gcmdMst.CommandText = gcmdMst.CommandText & " AND Flg_Jouji=1"
        End If

        gcmdMst.CommandText = gcmdMst.CommandText & " ORDER BY MainPN"

        '----------------------------
        '   モデルマスター検索
        '----------------------------
        gdbRDMst = gcmdMst.ExecuteReader

        strWork = ""
        If gdbRDMst.HasRows = False Then
            strWork = ""
        Else
            ' Every matching row is read and the last non-blank LVType is kept. Blank values never
            ' overwrite an earlier one.
            Do Until gdbRDMst.Read = False
                If Trim(gdbRDMst("LVType").ToString) = "" Then
                Else
                    strWork = gdbRDMst("LVType").ToString
                End If
            Loop
        End If

        ' The shared reader is closed and the shared command's parameters are cleared, so the next
        ' use of gcmdMst starts with none.
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        If strWork <> "" Then
            cmdLouver.Visible = True

        Else
            cmdLouver.Visible = False
        End If

    End Sub

    Private Sub cmdDuctDel_Click(sender As Object, e As EventArgs) Handles cmdDuctDel.Click
        '-----------------------------------------------------------------
        '   ２パート時のDuctを削除し、一行目の風量を変更する
        '
        '   Date: 20/04/22('20/11/18)
        '-----------------------------------------------------------------

        Dim sglQ As Short

        ' Hiding lblDuct ends the two-part state, which lets flexHinban clicks through again
        ' outside selection modes 1 and 2.
        lblDuct.Visible = False

        '２行目がある場合は２行目のデータを１行目へコピーする
        If Trim(flexHinban(flexHinban.Row, 5)) <> "" Then
        Else
            Dim maxRow As Short

            '一覧を検索し（引数は一覧、キー、格納DB）、あれば表示
            If flexHinban.Rows.Count > 1 Then
                maxRow = flexHinban.Row
            Else
                '一覧に行がない場合の抜け防止策
                flexHinban.Rows.Count = flexHinban.Rows.Count + 1
                ' With no data rows, one row is added and selected, so the
                ' flexHinban(flexHinban.Row, …) reads below have a row to read.
                maxRow = 1
                flexHinban.Row = 1
            End If

            Call GetItiran_Rev()

        End If

        ' The count is taken as a whole number, so the totals below use an integer count.
        sglQ = CIntSafty(lblDaisu.Text)

        ' Tags start at "0", so any airflow left null or zeroed below also stays zero when
        ' NumDai_ValueChanged later rescales.
        lblQOut.Tag = "0"
        lblQ.Tag = "0"
        lblQIn.Tag = "0"

        '品番毎に換算風量を出す
        If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0)) = False Then
            'Q0(Cal前見掛風量)→QOut(Cal後給出風量)
            lblQOut.Tag = CStr(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0))
            lblQOut.Text = Format(CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0)) * (sglQ), "0.00")
        Else
            lblQOut.Text = 0
        End If

        If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ)) = False Then
            'QOut(Cal後給出風量)は部屋名でわかる給出の入ってない部屋は0になってしまい、別途設定が必要。
            '部品区分３の未設定は品番毎に換算
            '2013/08/26 機器フラグ３と本棚の時の追加
            If CIntSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_KikiFlg)) = 3 Then
                ' Rows with equipment flag 3 contribute no effective airflow, and their Tag stays
                ' "0".
                lblQ.Text = 0
            Else
                lblQ.Tag = CStr(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ))
                lblQ.Text = Format(CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ)) * (sglQ), "0.00")
            End If
        Else
            lblQ.Text = 0
        End If

        If IsDBNull(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1)) = False Then
            'QIn(Cal後入力風量)は参考用？
            lblQIn.Tag = CStr(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1))
            lblQIn.Text = Format(CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1)) * (sglQ), "0.00")
        Else
            lblQIn.Text = 0
        End If

        'QInは必ず手入力、必要換気量を比較して寝室などの換気量が過剰の場合とする
        If CSngSafty(lblQIn.Text) > 0 And CSngSafty(lblQOut.Text) = 0 Then lblQ.Text = 0 : lblQ.Tag = "0"

        ' Just before this, a row with inlet airflow but no outlet airflow has its effective
        ' airflow and Tag zeroed, so calNeed counts nothing for it.
        Call calNeed()

        '元に戻す

        lblQOut.ForeColor = Color.Black
        lblQ.ForeColor = Color.Black
        lblQIn.ForeColor = Color.Black

    End Sub

End Class
