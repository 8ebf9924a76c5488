' Prepares the main form in one pass. It opens the master and auto-selection databases and resets
' two global arrays. It then builds two C1FlexGrid tables: the equipment selection list
' flexSelect, with three fixed header rows and 58 columns, and the simultaneous input grid
' flexOther, with one header row and 36 columns. Each column's role is fixed by its index here,
' and the hidden columns are the ones labelled as calculation values. After the grids it fills
' fixed choice lists, gathers numbered controls into indexable arrays and marks tabs 1 to 5 as
' unused, all under a wait cursor.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and returns nothing; every step writes form controls or shared globals
    ''' in place.
    ''' </summary>
    Private Sub InitiailizeControl()
        ' The wait cursor covers the database opens and grid building below and is put back only
        ' by the last statement.
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        'KeyPreviewプロパティをTrue(キーイベントで呼ぶときに必要)
        With Me
            ' With KeyPreview on, the form receives key events before the focused control does.
            .KeyPreview = True
        End With

        'DB Open
        Call OpenMstDB()

        'Auto Select関係のDBをオープンしておく
        Call OpenAutoPESDB()
        Call OpenAutoSPDB()

        'グローバル変数の設定
        ReDim KikiBaseFlgNew(1)             '機器構成使用有無
        ' ReDim without Preserve gives each array two elements, indices 0 and 1, and discards any
        ' values they held, so selection settings start empty each time this runs.
        ReDim mtargetKikiBaseInout(1)       '機器選定条件

        Dim ii As Short, sf As String, i As Short
        Dim sc As String

        '*** 階指定の初期化！ ***
        lstFloor.Items.Clear()
        ' lstFloor is cleared first, so the loop below reads only what SetCode leaves in the list.
        Call SetCode("Floor", "Name", lstFloor)
        ' sf starts with a separator and gets another before each later item: floors A and B give
        ' "|A|B", and an empty list leaves just "|".
        sf = "|"
        For ii = 0 To lstFloor.Items.Count - 1
            If ii > 0 Then sf = sf & "|"
            sf = sf & lstFloor.Items(ii)
        Next ii

        '*** 部屋タイプ指定の初期化！ ***
        lstRoomType.Items.Clear()
        Call SetCode("RoomType", "Name", lstRoomType)
        ' sc starts empty instead, so the same two items give "A|B" and an empty list gives an
        ' empty string.
        sc = ""
        For ii = 0 To lstRoomType.Items.Count - 1
            If ii > 0 Then sc = sc & "|"
            sc = sc & lstRoomType.Items(ii)
        Next ii

        '*********************************************
        '機器選定一覧表の初期化（マージはこの後！）
        '*********************************************
        With flexSelect
            '行（Row）と列（Col）固定数をセット
            .Rows.Count = 3
            ' Columns are indexed 0 to 57, and with three fixed header rows the first data row is
            ' index 3.
            .Cols.Count = 58
            .Rows.Fixed = 3                 '固定行３行
            .Cols.Fixed = 0                 '固定列なし

            'タイトル名をセット（３行分）
            .SetData(0, 1, "階")
            ' Headings are spread over rows 0 to 2 of a column; cells set to an empty string
            ' compare equal, so once row 0 allows merging, adjacent blank header cells can join
            ' into one.
            .SetData(0, 2, "  部屋名称")
            .SetData(0, 3, "機器種類")
            .SetData(1, 3, " (用途)")
            .SetData(0, 4, "")
            .SetData(0, 5, "")
            .SetData(0, 6, "")
            .SetData(0, 7, "面積㎡")
            .SetData(0, 8, "天井")
            .SetData(0, 9, "")
            .SetData(0, 10, "")
            .SetData(0, 11, "換気")
            .SetData(1, 11, "  (回/h)")
            .SetData(0, 12, "")
            .SetData(0, 13, "")
            .SetData(0, 14, "必要有効")
            .SetData(1, 14, "換気量")
            .SetData(2, 14, " (m3/h)")
            .SetData(0, 15, "")
            .SetData(0, 16, "      設計換気量(m3/h)      ")
            .SetData(0, 17, "")
            .SetData(0, 18, "")
            .SetData(0, 19, " 判定 ")
            .SetData(1, 19, " 個別 ")
            .SetData(0, 20, "")
            .SetData(1, 20, "")
            .SetData(0, 0, "適用")
            .SetData(1, 0, "区分")
            .SetData(0, 21, "ﾀﾞｸﾄ")
            .SetData(1, 21, "計算")
            .SetData(2, 21, "状況")
            .SetData(1, 22, "  品  名")
            .SetData(1, 23, " 品  番")
            .SetData(1, 24, "個")
            .SetData(2, 24, "数")
            .SetData(1, 25, "  品  名")
            .SetData(1, 26, " 品  番")
            .SetData(1, 27, "個")
            .SetData(2, 27, "数")
            .SetData(1, 28, "")
            .SetData(1, 29, "  品  名")
            .SetData(1, 30, " 品  番")
            .SetData(1, 31, "個")
            .SetData(2, 31, "数")
            .SetData(0, 32, "")
            .SetData(0, 33, "")
            .SetData(0, 34, "消費")
            .SetData(1, 34, "電力")
            .SetData(2, 34, " (W)")
            .SetData(0, 35, "電気代/月")
            .SetData(1, 35, " (税込)")
            ' The rate is joined as text, so a gIni.sngRunCost of 27 would show "※27円/kWh" in row
            ' 2 under the monthly cost heading.
            Dim str As String = "※" & gIni.sngRunCost & "円/kWh"
            .SetData(2, 35, str)
            .SetData(0, 40, "")
            .SetData(0, 41, "")
            .SetData(0, 43, "　　　　　　　　　備　　考")
            .SetData(1, 8, " 高")
            ' This replaces the "  (回/h)" set earlier in row 1 of column 11; the later call wins.
            .SetData(1, 11, "回数")
            .SetData(1, 16, " 排気")
            .SetData(2, 16, " 風量")
            .SetData(1, 17, " 有効")
            .SetData(2, 17, "換気量")
            .SetData(1, 18, " 給気")
            .SetData(2, 18, " 風量")
            .SetData(2, 8, "  (m)")
            ' SetUserData attaches a value to the cell without making it the cell's displayed
            ' text, unlike the SetData calls around it.
            flexSelect.SetUserData(2, 3, "合計->")
            .SetData(2, 19, " 換気")
            .SetData(1, 43, "　　　　　（機器選定理由など）")
            .SetData(1, 50, "ﾉｯﾁNo")
            .SetData(1, 51, "ﾉｯﾁ種類")

            '選択モード設定・・・(ﾌｨｰﾙﾄﾞ単位)
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
            .Styles.Focus.BackColor = Color.Lavender         'フォーカスの色
            .Styles.Editor.BackColor = Color.Lavender        'フォーカスの色
            ' Only the sort indicator is hidden here; sorting itself is switched off further down.
            .ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None 'ソート順位非表示

            'AllowMerging プロパティをセットする前と後ではセルの幅が異なるので、ここで幅設定。
            .Cols(1).WidthDisplay = lblDummy.Width * 3.5    '１列目の幅を自動調整
            .Cols(2).WidthDisplay = lblDummy.Width * 6      '２列目の幅を自動調整
            .Cols(3).WidthDisplay = lblDummy.Width * 4.6    '３列目の幅を自動調整
            .Cols(7).WidthDisplay = 0      '床面積（非表示）
            .Cols(8).WidthDisplay = 0      '天井高（非表示）
            .Cols(11).WidthDisplay = 0      '換気回数（非表示）
            .Cols(14).WidthDisplay = lblDummy.Width * 4      '必要有効換気量
            .Cols(16).WidthDisplay = lblDummy.Width * 3.5    '設計換気量（排気風量）
            .Cols(17).WidthDisplay = lblDummy.Width * 3.5    '設計換気量（有効換気量）
            .Cols(18).WidthDisplay = lblDummy.Width * 3.5    '設計換気量（給気風量）
            .Cols(19).WidthDisplay = lblDummy.Width * 3      '判定（個別）
            .Cols(20).WidthDisplay = 0                       '（非表示）
            .Cols(0).WidthDisplay = lblDummy.Width * 2.5     '適用区分
            .Cols(21).WidthDisplay = lblDummy.Width * 2.2    'ダクト計算（結果標示）
            '端部によって行高が異なる場合、AllowMerging プロパティを変更する事により、行高が正常化される。
            '初期化の最後でプロパティをセットする。
            If gIni.intEcoMode = 1 Then
                ' In eco mode (intEcoMode 1) the indoor product name is hidden, and the same test
                ' below hides columns 25 and 29; the part-number columns 23, 26 and 30 keep width
                ' 7 in either mode.
                .Cols(22).WidthDisplay = 0                       '品名（屋内）
            Else
                .Cols(22).WidthDisplay = lblDummy.Width * 7      '品名（屋内）
            End If
            .Cols(23).WidthDisplay = lblDummy.Width * 7      '品番（屋内）
            .Cols(24).WidthDisplay = lblDummy.Width * 1.4    '個数（屋内）
            If gIni.intEcoMode = 1 Then
                .Cols(25).WidthDisplay = 0                       '品名（屋上）
            Else
                .Cols(25).WidthDisplay = lblDummy.Width * 7      '品名（屋上）
            End If

            .Cols(26).WidthDisplay = lblDummy.Width * 7      '品番（屋上）
            .Cols(27).WidthDisplay = lblDummy.Width * 1.4    '個数（屋上）
            .Cols(28).WidthDisplay = 0                       '回路形式（屋上）

            If gIni.intEcoMode = 1 Then
                .Cols(29).WidthDisplay = 0                       '品名（スイッチ）
                ' Column 30 gets width 7 on both branches, so only column 29 changes with the
                ' mode.
                .Cols(30).WidthDisplay = lblDummy.Width * 7      '品番（スイッチ）
            Else
                .Cols(29).WidthDisplay = lblDummy.Width * 7      '品名（スイッチ）
                .Cols(30).WidthDisplay = lblDummy.Width * 7      '品番（スイッチ）
            End If
            .Cols(31).WidthDisplay = lblDummy.Width * 1.4    '個数（スイッチ）
            .Cols(34).WidthDisplay = lblDummy.Width * 2.5    '消費電力
            .Cols(35).WidthDisplay = lblDummy.Width * 5      '電気代/月
            .Cols(43).WidthDisplay = lblDummy.Width * 25     '備考
            ' Columns 4 to 6 carry only blank headings and are hidden together.
            For ColCnt As Short = 4 To 6
                .Cols(ColCnt).WidthDisplay = 0    '非表示に設定
            Next
            .Cols(9).WidthDisplay = 0      '品番（屋内）　(非表示)
            .Cols(10).WidthDisplay = 0      '本数（屋内）　(非表示)
            .Cols(12).WidthDisplay = 0      '品番（屋上）　(非表示)
            .Cols(13).WidthDisplay = 0      '本数（屋上）　(非表示)
            .Cols(15).WidthDisplay = 0      '計算に使う必要有効換気量(m3/h)　(非表示)
            .Cols(32).WidthDisplay = 0      '品名（スイッチコンセント）　(非表示)
            .Cols(33).WidthDisplay = 0      '品番（スイッチコンセント）　(非表示)
            .Cols(36).WidthDisplay = 0      '計算に使う消費電力　(非表示)
            .Cols(37).WidthDisplay = 0      '計算に使う電力料金　(非表示)
            .Cols(38).WidthDisplay = 0      '屋内品名(計算用)
            .Cols(39).WidthDisplay = 0      '屋内品番(計算用)
            .Cols(40).WidthDisplay = 0      '屋上品名(計算用)
            .Cols(41).WidthDisplay = 0      '屋上品番(計算用)
            .Cols(42).WidthDisplay = 0      '屋上回路形式(計算用)
            .Cols(44).WidthDisplay = 0      '計算に使うスイッチ品名 (非表示)
            .Cols(45).WidthDisplay = 0      '計算に使うスイッチ品番 (非表示)
            .Cols(46).WidthDisplay = 0      '表示用スイッチ品名 (非表示)
            .Cols(47).WidthDisplay = 0      '表示用スイッチ品番 (非表示)
            .Cols(49).WidthDisplay = 0      '計算用スイッチ個数 (非表示)
            .Cols(48).WidthDisplay = 0      '表示用スイッチ個数 (非表示)
            .Cols(50).WidthDisplay = 0      'ノッチリストno (非表示)
            ' Among the notch columns 50 to 52, only column 51 is shown.
            .Cols(51).WidthDisplay = lblDummy.Width * 5      'ノッチ種類
            .Cols(52).WidthDisplay = 0      'ノッチリストno (非表示)
            .Cols(53).WidthDisplay = 0      'RA1788 ファンクラスNo 非表示
            .Cols(54).WidthDisplay = 0      'RA1789 消費電力  非表示
            .Cols(55).WidthDisplay = 0      'RA1790 上限ファン排気量(回数)  非表示
            .Cols(56).WidthDisplay = 0      'RA1791 下限ファン排気量(回数)  非表示
            ' Column 57 is the last index allowed by the Cols.Count of 58 set above.
            .Cols(57).WidthDisplay = 0      'ファンマークフラグ  非表示

            '文字列表示セルに数値を入れる為データ型を指定
            'この設定をすることにより小数点以下表示桁数を設定することが可能
            .Cols(7).DataType = GetType(Single)         '（床面積）
            .Cols(8).DataType = GetType(Single)         '（天井）
            .Cols(11).DataType = GetType(Single)        '（換気回数）
            .Cols(14).DataType = GetType(Single)        '（必要換気量）
            ' Column 31 holds switch counts as Short; the other count columns 24 and 27 keep the
            ' grid's default type.
            .Cols(31).DataType = GetType(Short)         '（数量）

            'マージセル作成(固定セルのみマージ)
            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly

            '***該当行のプロパティを個別に設定(第一固定行全業マージセル)
            .Rows(0).AllowMerging = True

            '連結する範囲を 指定する場合
            Dim crRange As C1.Win.C1FlexGrid.CellRange
            ' GetCellRange spans row 0 from column 16 to 18, and setting Data on the range writes
            ' the same text into each cell, so the fixed-row merge shows one heading over the
            ' three airflow columns.
            crRange = .GetCellRange(0, 16, 0, 18)
            crRange.Data = "      設計換気量(m3/h)      "
            crRange = .GetCellRange(0, 22, 0, 24)
            crRange.Data = "換気設備機器"
            crRange = .GetCellRange(0, 25, 0, 28)
            crRange.Data = "屋外フード"
            crRange = .GetCellRange(0, 29, 0, 31)
            ' The four ranges cover columns 16 to 18, 22 to 24, 25 to 28 and 29 to 31; the single
            ' data row added just after them is the first row below the header.
            crRange.Data = "スイッチ"
            'ソートとマージの順序性が異なる場合特殊な条件でマージセルが分裂する不具合を生じるため
            'ソートは行わない
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

            '行を追加する場合は Rows.Count 行数 + 1 にする。
            '**************************************
            '   ...何故かここじゃないとだめ！？
            '**************************************
            .Rows.Count += 1
        End With

        '******************************
        '同時入力入力画面の初期化
        '******************************
        With flexOther
            ' Two rows with one fixed leaves exactly one data row, index 1, which the selection at
            ' the end of this block targets.
            .Rows.Count = 2     'ヘッダーも含んだ行数
            .Cols.Count = 36    'ヘッダーも含んだ列数
            .Rows.Fixed = 1     '１行ヘッダー
            .Cols.Fixed = 0     '列にヘッダーなし

            'ヘッダー設定
            .SetData(0, 0, "階")
            .SetData(0, 1, "  部屋名")
            .SetData(0, 2, "")
            .SetData(0, 3, "")
            ' vbNewLine splits this heading into two lines, which is why row 0 is made twice as
            ' tall next.
            .SetData(0, 4, "ﾀﾞｸﾄ種類" & vbNewLine & "　変更")
            .Rows.Item(0).HeightDisplay *= 2         '２行分の高さにする（現在高さを２倍）
            .SetData(0, 5, "  品  名")
            .SetData(0, 6, " 品  番")
            .SetData(0, 7, "個数")
            .SetData(0, 8, "   屋外ﾌｰﾄﾞ")
            .SetData(0, 9, " 品  番")
            .SetData(0, 10, "個数")
            .SetData(0, 11, "")
            .SetData(0, 12, "   スイッチ")
            .SetData(0, 13, " 品  番")
            .SetData(0, 14, "個数")

            ' Uses the same width unit as flexSelect; columns 2, 3 and 11 and every column from 15
            ' to 35 are hidden as index or calculation values.
            .Cols(0).WidthDisplay = lblDummy.Width * 2      '区分: appKbn
            .Cols(1).WidthDisplay = lblDummy.Width * 5      '名称: RNM
            .Cols(4).WidthDisplay = lblDummy.Width * 3.5    'ダクト種類: DKSHNM
            .Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            .Cols(5).WidthDisplay = lblDummy.Width * 7      '屋内品名: INR1HIN
            .Cols(6).WidthDisplay = lblDummy.Width * 7      '屋内品番: INR1HSY
            .Cols(7).WidthDisplay = lblDummy.Width * 2      '屋内個数: INR1COT
            .Cols(8).WidthDisplay = lblDummy.Width * 7      '屋上品名: RUR1HIN
            .Cols(9).WidthDisplay = lblDummy.Width * 5      '屋上品番: RUR1HSY
            .Cols(10).WidthDisplay = lblDummy.Width * 2     '屋上個数: RUR1COT
            .Cols(11).WidthDisplay = 0     '風量  非表示
            .Cols(12).WidthDisplay = lblDummy.Width * 7     'スイッチ品名: SWC1HIN
            .Cols(13).WidthDisplay = lblDummy.Width * 5     'スイッチ品番: SWC1HSY
            .Cols(14).WidthDisplay = lblDummy.Width * 2     'スイッチコンセント個数: SWC1COT
            .Cols(2).WidthDisplay = 0                       '"インデックス"  非表示にする
            .Cols(3).WidthDisplay = 0                       '(計算用)ダクトﾀｲﾌﾟ  非表示にする
            .Cols(15).WidthDisplay = 0                      '(計算用)品名(屋内)
            .Cols(16).WidthDisplay = 0                      '(計算用)品番(屋内)
            .Cols(17).WidthDisplay = 0                      '(計算用)品名(屋外)
            .Cols(18).WidthDisplay = 0                      '(計算用)品番(屋外)
            .Cols(19).WidthDisplay = 0                      '(計算用)回路形式(屋外)
            .Cols(20).WidthDisplay = 0                      '(計算用)個数(屋内)
            .Cols(22).WidthDisplay = 0                      '風量
            .Cols(21).WidthDisplay = 0                      '(計算用)消費電力MAX
            .Cols(23).WidthDisplay = 0                      '(計算用)消費電力MIN
            .Cols(24).WidthDisplay = 0                      '(計算用)電気代MAX
            .Cols(25).WidthDisplay = 0                      '(計算用)電気代MIN
            .Cols(26).WidthDisplay = 0                      '(計算用)ノッチリストno.
            .Cols(27).WidthDisplay = 0                      '(計算用)"ﾌｧﾝﾀｲﾌﾟ
            .Cols(28).WidthDisplay = 0                      '(計算用)風量
            .Cols(29).WidthDisplay = 0                      '(計算用)有効換気量
            .Cols(30).WidthDisplay = 0                      '(計算用)個数
            .Cols(31).WidthDisplay = 0                      '(計算用)換気回数
            .Cols(32).WidthDisplay = 0                      '(計算用)回路形式(屋上)
            .Cols(33).WidthDisplay = 0                      '(計算用)給排気
            .Cols(34).WidthDisplay = 0                      '(計算用)消費電力(標準時)
            .Cols(35).WidthDisplay = 0                      '(計算用)電気代(標準時)

            'セル選択モードをフィールド単位に
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
            .Styles.Focus.BackColor = Color.Lavender         'フォーカスの色
            .Styles.Editor.BackColor = Color.Lavender        'フォーカスの色
            .ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None

            '文字列表示セルに数値を入れる為データ型を指定
            .Cols(14).DataType = GetType(Short)         '（個数）
            ' Row and RowSel of 1 with Col 0 to ColSel Cols.Count - 1, which is 35, select the
            ' whole single data row.
            .Row = 1
            .RowSel = 1
            .Col = 0
            .ColSel = .Cols.Count - 1

        End With

        '機器選定一覧からの改正ボタン表示
        cmdPrint.Text = "機器設定一覧表" & vbNewLine & "ﾌﾟﾚﾋﾞｭｰ・印刷"

        '自動選定の処理中名称を隠す(初期化＆処理終了後に表示／自動連動画面が面倒なので)
        flexAuto.Visible = False

        '自動選定の処理中名を隠すのとシンクロして画面表示が動作に追従出来ないためRASAGRAPHを隠す
        fraRASA.Visible = False

        '選定条件の設定日本語名を選定条件設定ボタンに戻す
        cmdKikiInit.Text = "選定条件設定"

        'スイッチ選択
        '選択値(cboSW)の中身を固定的にlstSWに追加
        With cboSW
            ' DropDownList blocks free typing, so only the four listed choices can be picked.
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Items.Clear()
            .Items.Add("両方あり")
            .Items.Add("両方なし")
            .Items.Add("常時のみあり")
            .Items.Add("局所のみあり")
        End With
        'リストボックスリスト項目をセット
        With lstSW
            ' lstSW holds codes 0 to 3 in the same order as cboSW's four labels, so a selected
            ' index in one matches the other. Unlike the combos, these lists are added to without
            ' clearing, so the pairing assumes this runs once.
            .Items.Add("0")
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("3")
        End With

        'スイッチコンセント
        '連系設定(cboSWC)の中身
        With cboSWC
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Items.Clear()
            .Items.Add("なし")
            .Items.Add("あり")
        End With
        'リストボックスリスト項目をセット
        With lstSWC
            ' Codes 0 and 1 pair with cboSWC's "なし" and "あり" by index in the same way.
            .Items.Add("0")
            .Items.Add("1")
        End With

        lblMess.Text = "自動選定中・・・" & vbNewLine & "－しばらくお待ち下さい－"

        '選択タブの表記関連
        ' インスタンス配列に
        optApplyKbn(0) = optApplyKbn_0
        ' optApplyKbn is filled one slot at a time from the separately named controls so later
        ' steps can reach them by index 0 to 7.
        optApplyKbn(1) = optApplyKbn_1
        optApplyKbn(2) = optApplyKbn_2
        optApplyKbn(3) = optApplyKbn_3
        optApplyKbn(4) = optApplyKbn_4
        optApplyKbn(5) = optApplyKbn_5
        optApplyKbn(6) = optApplyKbn_6
        optApplyKbn(7) = optApplyKbn_7

        ' Only options 0 and 1 stay enabled; options 2 to 7 are disabled.
        For ii = 2 To 7
            optApplyKbn(ii).Enabled = False
        Next ii

        ' インスタンス配列に
        lblTitle1(0) = lblTitle1_0
        ' Each of the seven label arrays is filled the same way with slots 0 to 5, one per tab, so
        ' the loop below can walk them together by index.
        lblTitle1(1) = lblTitle1_1
        lblTitle1(2) = lblTitle1_2
        lblTitle1(3) = lblTitle1_3
        lblTitle1(4) = lblTitle1_4
        lblTitle1(5) = lblTitle1_5

        ' インスタンス配列に
        lblTitle2(0) = lblTitle2_0
        lblTitle2(1) = lblTitle2_1
        lblTitle2(2) = lblTitle2_2
        lblTitle2(3) = lblTitle2_3
        lblTitle2(4) = lblTitle2_4
        lblTitle2(5) = lblTitle2_5
        '
        lblTitle3(0) = lblTitle3_0
        lblTitle3(1) = lblTitle3_1
        lblTitle3(2) = lblTitle3_2
        lblTitle3(3) = lblTitle3_3
        lblTitle3(4) = lblTitle3_4
        lblTitle3(5) = lblTitle3_5
        '
        lblTitle4(0) = lblTitle4_0
        lblTitle4(1) = lblTitle4_1
        lblTitle4(2) = lblTitle4_2
        lblTitle4(3) = lblTitle4_3
        lblTitle4(4) = lblTitle4_4
        lblTitle4(5) = lblTitle4_5
        '
        lblHantei1(0) = lblHantei1_0
        lblHantei1(1) = lblHantei1_1
        lblHantei1(2) = lblHantei1_2
        lblHantei1(3) = lblHantei1_3
        lblHantei1(4) = lblHantei1_4
        lblHantei1(5) = lblHantei1_5

        '
        lblHantei2(0) = lblHantei2_0
        lblHantei2(1) = lblHantei2_1
        lblHantei2(2) = lblHantei2_2
        lblHantei2(3) = lblHantei2_3
        lblHantei2(4) = lblHantei2_4
        lblHantei2(5) = lblHantei2_5

        '
        lblHantei3(0) = lblHantei3_0
        lblHantei3(1) = lblHantei3_1
        lblHantei3(2) = lblHantei3_2
        lblHantei3(3) = lblHantei3_3
        lblHantei3(4) = lblHantei3_4
        lblHantei3(5) = lblHantei3_5

        'タブ関連
        '(未使用)としてみる

        For i = 2 To 6
            ' The loop runs i from 2 to 6 but uses i - 1, so it touches slots 1 to 5: i = 2
            ' changes slot 1 and i = 6 changes slot 5, leaving slot 0 as it was.
            lblTitle1(i - 1).Visible = False
            lblTitle2(i - 1).Visible = False
            lblTitle3(i - 1).Visible = False
            lblTitle4(i - 1).Visible = False
            lblHantei1(i - 1).Visible = False
            lblHantei2(i - 1).Visible = False

            ' In those slots only lblHantei3 stays visible, showing the fixed "(未使用)" text in a
            ' muted colour.
            lblHantei3(i - 1).Visible = True
            lblHantei3(i - 1).Text = "(未使用)"                      '静的にセット
            lblHantei3(i - 1).ForeColor = Color.DarkSlateGray
        Next 'i

        'タブ描画処理用パネルの位置(履歴電気代追加に伴う修正)
        With panHantei_0
            ' Both panels get Top 42 and Left 6, so they sit in the same spot on the form.
            .Top = 42
            .Left = 6
        End With
        With panHantei_1
            .Top = 42
            .Left = 6
        End With

        ' Reached only when every step above completes without an exception.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
