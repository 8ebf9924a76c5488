' Holds the handlers for the equipment-search buttons, the detail-view option buttons, the
' grid-choice option buttons and the area-filter option buttons, plus CalcPQPipe, which works out
' a duct operating flow for one row of flexSelect. The handlers share the switch gintHinbanSw and
' its copy basKikiBaseSet.mintNowBase_HinbanSw, and call setNowBaseFlg only when the two differ.
' They also share mintStartSw, which must be nonzero before that sync or the area filtering runs.
' CalcPQPipe reads the row's cells and looks up tblDuctPipeMulti and tblDuctPipe through the
' shared gcmd and gdbRD. It loads the duct record into frmHinPQDuct and turns the resulting PQ
' curve into a flow, which it writes back into grid columns 16, 17 or 18.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "メンバー定義"
#End Region

    ''' <summary>
    ''' Both buttons share this handler, and the sender's name picks the mode passed to frmAllRev:
    ''' cmdUnitSet gives 0 and cmdUnitSetQhi gives 1. The name is read late-bound, which Option
    ''' Strict Off allows.
    ''' </summary>
    Private Sub cmdUnitSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUnitSet.Click, cmdUnitSetQhi.Click
        '器具の検索ボタン

        Dim intQhiMode As Short '0:全熱 1:Qhi

        Dim strName As String : strName = sender.name
        ' Any other sender name leaves intQhiMode at its default of 0.
        Select Case strName
            Case "cmdUnitSet"
                intQhiMode = 0
            Case "cmdUnitSetQhi"
                intQhiMode = 1
        End Select

        '全数を変更 時に gintHinbanSw が 書き変わっているので
        If basKikiBaseSet.mintNowBase_HinbanSw <> basFanPlanning.gintHinbanSw Then
            ' Keeping the copy equal to the global means setNowBaseFlg runs only when the switch
            ' has changed since the last sync.
            basKikiBaseSet.mintNowBase_HinbanSw = basFanPlanning.gintHinbanSw

            Call basKikiBaseSet.setNowBaseFlg(basFanPlanning.gintHinbanSw)
        End If

        '一括変更へ
        frmAllRev.mintQhiMode = intQhiMode
        ' mintQhiMode must be set before this modal call, because ShowDialog blocks until the
        ' dialog closes.
        frmAllRev.ShowDialog()

        ' The full recalculation runs only when the dialog returns OK; any other result leaves the
        ' current results as they are.
        If frmAllRev.DialogResult = System.Windows.Forms.DialogResult.OK Then
            '計算実行（全計算）
            basReadRoomDataSen.CalcEffect()
        End If
        ' DialogResult is read before Dispose, because it would not be available after the form is
        ' released.
        frmAllRev.Dispose()
    End Sub

    ''' <summary>
    ''' Both option buttons raise this handler. mintSyousaiDisp 0 goes with panHantei_0 shown and 1
    ''' goes with panHantei_1 shown, so exactly one panel is visible afterwards.
    ''' </summary>
    Private Sub optHanteiMode_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optHanteiMode_0.CheckedChanged, optHanteiMode_1.CheckedChanged

        If optHanteiMode_0.Checked = True Then
            '詳細表示
            mintSyousaiDisp = 0

            panHantei_0.Visible = True
            panHantei_1.Visible = False
        Else
            '詳細非表示
            mintSyousaiDisp = 1

            ' Forces option 1 on whenever option 0 is off, so the radio state always agrees with
            ' mintSyousaiDisp = 1.
            optHanteiMode_1.Checked = True

            panHantei_0.Visible = False
            panHantei_1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Option 0 shows flexSelect and sets gintHinbanSw to 0. Option 1 shows flexOther and sets it
    ''' to 1. pan_ApplyKbn is usable only with flexSelect, while cmdUnitSet is enabled in both
    ''' cases.
    ''' </summary>
    Private Sub optZyouji_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optZyouji_0.CheckedChanged, optZyouji_1.CheckedChanged
        '形名選択Flg取得
        If optZyouji_0.Checked = True Then
            flexSelect.Visible = True
            flexOther.Visible = False
            gintHinbanSw = 0

            pan_ApplyKbn.Enabled = True
            cmdUnitSet.Enabled = True   'gintHinbanSW=0の場合は「器具選択」を有効
        Else
            flexSelect.Visible = False
            flexOther.Visible = True
            gintHinbanSw = 1

            pan_ApplyKbn.Enabled = False
            cmdUnitSet.Enabled = True   'gintHinbanSW=1の場合は「代表機1000㎥/ｈを読込む」を有効
        End If

        ' The visibility and switch changes above always apply, but the base flag sync below waits
        ' until mintStartSw is nonzero.
        If mintStartSw = 0 Then Exit Sub

        If basKikiBaseSet.mintNowBase_HinbanSw <> basFanPlanning.gintHinbanSw Then
            basKikiBaseSet.mintNowBase_HinbanSw = basFanPlanning.gintHinbanSw

            Call basKikiBaseSet.setNowBaseFlg(basFanPlanning.gintHinbanSw)
        End If
    End Sub

    ''' <summary>
    ''' The eight area buttons map by name to an area code: _0 gives 9, which means all rows; _1 to
    ''' _6 give the same digit; and _7 gives 0.
    ''' </summary>
    Private Sub optApplyKbn_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApplyKbn_0.CheckedChanged, optApplyKbn_1.CheckedChanged, optApplyKbn_2.CheckedChanged, optApplyKbn_3.CheckedChanged, optApplyKbn_4.CheckedChanged, optApplyKbn_5.CheckedChanged, optApplyKbn_6.CheckedChanged, optApplyKbn_7.CheckedChanged
        '適用区分選択
        Dim strName As String
        Dim intApplyKbn As Short
        Dim intRow As Short
        Dim intStartRow As Short
        Dim intEndRow As Short

        strName = sender.name

        intApplyKbn = 0
        intRow = 0

        ' While Me.Tag holds any text, filtering is suppressed entirely.
        If Me.Tag <> "" Then Exit Sub

        If mintStartSw = 0 Then Exit Sub
        ' CheckedChanged fires for both the button being cleared and the one being set. Acting
        ' only on the checked sender makes the filter and the recalculation run once per click.
        If sender.checked = True Then
            Select Case strName
                Case "optApplyKbn_0"
                    intApplyKbn = 9
                Case "optApplyKbn_1"
                    intApplyKbn = 1
                Case "optApplyKbn_2"
                    intApplyKbn = 2
                Case "optApplyKbn_3"
                    intApplyKbn = 3
                Case "optApplyKbn_4"
                    intApplyKbn = 4
                Case "optApplyKbn_5"
                    intApplyKbn = 5
                Case "optApplyKbn_6"
                    intApplyKbn = 6
                Case "optApplyKbn_7"
                    intApplyKbn = 0
            End Select
        Else
            Exit Sub
        End If

        '----------------------------------------------------------------
        '   全数の場合
        If intApplyKbn = 9 Then
            ' Rows 0 to 2 are never changed. Row 0's display height is the reference height that
            ' makes a data row visible again.
            For intRow = 3 To flexSelect.Rows.Count - 1
                flexSelect.Rows(intRow).HeightDisplay() = flexSelect.Rows(0).HeightDisplay
            Next intRow
        Else
            '----------------------------------------------------------------
            '   個別の選択の場合
            For intRow = 3 To flexSelect.Rows.Count - 1
                ' A row stays visible only when its area cell converts to the chosen code; other
                ' rows get height 0. For example, choosing optApplyKbn_3 gives code 3, so a row
                ' with AreaNo "3" is shown and a row with "5" collapses. optApplyKbn_7 shows only
                ' rows whose area cell converts to 0.
                If basCommon.CIntSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_AreaNo)) = intApplyKbn Then
                    '詳細表示
                    flexSelect.Rows(intRow).HeightDisplay() = flexSelect.Rows(0).HeightDisplay
                Else
                    '詳細非表示
                    flexSelect.Rows(intRow).HeightDisplay() = 0
                End If
            Next intRow
        End If

        ' Recalculates once the visible row set has changed.
        Call basReadRoomDataSen.CalcEffect()

    End Sub

    ''' <summary>
    ''' For intHinbanSw 1 no cells are read and intDuctSw keeps its default of 0, so the duct branch
    ''' is skipped and only the LocalExit cleanup runs. For 0, the row's duct switch must be 1 or
    ''' 101 before anything is calculated.
    ''' </summary>
    Public Sub CalcPQPipe(ByVal intRow As Short, ByRef intHinbanSw As Short)
        '配管計算
        Dim strHinban As String = ""
        Dim i_Flg As Short                  '吸込吹き出し 1:吸込み 0:吹き出し
        Dim iMsg As Short
        Dim intKikiFlg_N As Integer         '器具フラグ
        Dim strFDHinban As String
        Dim strDBHinban As String
        Dim strHinbanC As String
        Dim sngMas As Single
        Dim sngDPos As Single
        Dim sngDlen As Single
        Dim intDPos As Short
        Dim strKCode As String
        Dim intRoomID As Short
        Dim intRoomIDSub As Short
        Dim strPType As String
        Dim intDaisu As Short
        Dim sngEffectQ0 As Single
        Dim sngEffect1 As Single
        Dim sngEffect As Single
        Dim intLH_1 As Short
        Dim intKikiType As Short
        Dim intDuctSw As Integer
        Dim intAreaNo As Short
        Dim intMode As Short
        Dim sngh2 As Single
        Dim sngP As Single
        Dim sngH As Single
        Dim sngPointP As Single
        Dim sngPointQ As Single
        Dim strMainPN As String
        Dim strMainPN_FD As String

        intKikiType = 0
        intKikiFlg_N = 0
        strFDHinban = ""
        strPType = ""
        strKCode = ""
        strDBHinban = ""
        iMsg = 0

        On Error GoTo LocalError

        Dim intStepCt As Short
        intStepCt = 0

        '配列数
        Dim intMax As Short
        If intHinbanSw = 0 Then
            '形名選択
            intMax = 3    '埋設管以降を計算
        Else
            intMax = 1    'ダクトのみ計算
        End If

        'ダクト情報取得
        intAreaNo = 0
        i_Flg = 0
        Dim intDuctCt As Short

        Dim strDuctSyu As String : strDuctSyu = ""

        '----------------------------------------------------------------
        '   空調機//埋設管の空調機プリントパック以外はループをまわす
        Select Case intHinbanSw
            Case 0
                '----------------------------------------------------------------
                '   形名選択
                'RoomID
                intRoomID = basCommon.CIntSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                'RoomIDSub
                intRoomIDSub = basCommon.CIntSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                'DuctSw
                intDuctSw = basCommon.CLngSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_DuctSw))
                'EffectQ1
                '主経路風量
                Dim dblMainQ As Single
                ' The main-route flow EffectQ1 is used when it is nonzero; otherwise EffectQ is
                ' used. The flow is then split per unit, so EffectQ1 = 300 with Daisu 3 gives 100.
                ' A unit count of 0 or 1 leaves the flow unchanged.
                dblMainQ = basCommon.CSngSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_EffectQ1))
                If dblMainQ <> 0 Then
                    sngEffectQ0 = basCommon.CSngSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_EffectQ1))
                Else
                    sngEffectQ0 = basCommon.CSngSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_EffectQ))
                End If

                'daisu
                intDaisu = basCommon.CIntSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_Daisu))
                If intDaisu > 1 Then
                    sngEffectQ0 = sngEffectQ0 / intDaisu
                End If

                'KikiFlg
                intKikiType = basCommon.CIntSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg))
                '型式の取得
                strHinban = flexSelect.Item(intRow, 23)        '空調機器型式

                ' These cells are read by fixed column index rather than through
                ' SelectTextMatrixIndex, so they depend on the grid's column layout.
                strFDHinban = flexSelect.Item(intRow, 26)      'FD

                strPType = flexSelect.Item(intRow, 1)      'Ptype
                strKCode = flexSelect.Item(intRow, 2)

                ' The flag derived from the model string drives every IsTen_In and IsPaipe_9_In
                ' test below.
                intKikiFlg_N = GetKikiFlg_N(strHinban)

                intAreaNo = basCommon.CIntSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_AreaNo))    '新規の場合を想定 0の場合は1とする

                '全数の場合
                If intAreaNo = 0 Then
                    intAreaNo = 1
                End If
            Case 1
                'ダクトのみカウント
        End Select

        If intDuctSw = 1 Or intDuctSw = 101 Then
            '----------------------------------------------------------------
            '   初期ダクト or パーマネントダクトの場合
            intDuctCt = 0

            '器具毎にダクトは一つだけ
            gcmd.CommandText = "SELECT * FROM tblDuctPipeMulti WHERE RoomID=" & intRoomID & " AND RoomIDSub = " & intRoomIDSub & " AND KikiType = 0"
            ' The reader only tests whether a record exists: intDuctCt becomes 1 if at least one
            ' row is returned.
            gdbRD = gcmd.ExecuteReader()

            If Not gdbRD.HasRows() Then
                gdbRD.Close()
            Else
                While gdbRD.Read()
                    intDuctCt = 1
                End While
            End If
            gdbRD.Close()

            If intDuctCt = 1 Then
                ' When a multi-duct record exists, CalcPQPipeMulti handles the whole row and this
                ' method goes straight to the cleanup.
                Call CalcPQPipeMulti(intRow)
            Else

                ' i_Flg becomes 1 (suction) when either flag test returns 1; otherwise it stays 0
                ' (outlet).
                If IsTen_In(intKikiFlg_N) = 1 Then
                    i_Flg = 1
                End If

                'パイプ系を複数表示対象に
                If IsPaipe_9_In(intKikiFlg_N) = 1 Then
                    i_Flg = 1
                End If

                mintPQDuctMode = 1

                ' Tag holds "Initialize" only while InitilizeControls runs, and it is cleared
                ' before any data is put into the form.
                frmHinPQDuct.Tag = "Initialize"
                Call frmHinPQDuct.InitilizeControls()

                frmHinPQDuct.Tag = ""

                ' Non-cassette types leave this loop after one pass through GoTo LocalExit. A
                ' cassette (type 13) that starts with i_Flg 0 makes a second pass with i_Flg 1.
                ' One that starts with i_Flg 1 makes one pass and then leaves through Exit While.
                While 1
                    '形式に対するダクトの枝番10(1-2,2-2,3-2)がある場合は枝番
                    gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=" & intRoomID & " AND RoomIDSub = " & intRoomIDSub & " AND KikiType = 0"
                    gdbRD = gcmd.ExecuteReader()

                    ' With no tblDuctPipe record, the method exits without writing to the grid.
                    If Not gdbRD.HasRows() Then
                        gdbRD.Close()
                        GoTo LocalExit
                    End If

                    While gdbRD.Read()
                        'NULLデータなどがある場合は無視する
                        On Error Resume Next
                        sngMas = gdbRD.Item("Mas")
                        sngDPos = gdbRD.Item("P1")
                        sngDlen = gdbRD.Item("Dlen")
                        intDPos = gdbRD.Item("Dpos")
                        strHinbanC = Trim(gdbRD("Syu").ToString)
                        strDBHinban = Trim(gdbRD("Hinban").ToString)

                        'カセット型の場合は一段目をみる
                        If intKikiType = 13 Then
                            ' For a cassette, the suction pass reads the "_1" columns and the
                            ' record's EffectQ1. The outlet pass takes EffectQ0 and Effect from
                            ' the record. Either way, the grid-derived flow is replaced.
                            If i_Flg = 1 Then
                                sngMas = gdbRD.Item("Mas_1")
                                sngDPos = gdbRD.Item("P1_1")
                                sngDlen = gdbRD.Item("Dlen_1")
                                intDPos = gdbRD.Item("Dpos_1")
                                sngEffectQ0 = gdbRD.Item("EffectQ1")
                                sngEffect1 = gdbRD.Item("Effect_1")
                                sngEffect = sngEffectQ0 * sngEffect1
                                ' A blank LH column is stored as -1.
                                If Trim(gdbRD("LH_1").ToString) <> "" Then
                                    intLH_1 = gdbRD("LH_1")
                                Else
                                    intLH_1 = -1
                                End If

                                frmHinPQDuct.mstrDuctSyu = gdbRD("DuctCode_1").ToString
                            Else
                                sngEffectQ0 = gdbRD.Item("EffectQ0")
                                sngEffect1 = gdbRD.Item("Effect")
                                sngEffect = sngEffectQ0 * sngEffect1
                                If Trim(gdbRD("LH").ToString) <> "" Then
                                    intLH_1 = gdbRD("LH")
                                Else
                                    intLH_1 = -1
                                End If

                                frmHinPQDuct.mstrDuctSyu = gdbRD("DuctCode").ToString
                            End If
                        Else
                            If IsTen_In(intKikiFlg_N) = 1 Then
                                If i_Flg = 1 Then
                                    sngMas = gdbRD.Item("Mas_1")
                                    sngDPos = gdbRD.Item("P1_1")
                                    sngDlen = gdbRD.Item("Dlen_1")
                                    intDPos = gdbRD.Item("Dpos_1")
                                    sngEffectQ0 = gdbRD.Item("EffectQ1")
                                    sngEffect1 = gdbRD.Item("Effect_1")
                                    sngEffect = sngEffectQ0 * sngEffect1
                                    If Trim(gdbRD("LH_1").ToString) <> "" Then
                                        intLH_1 = gdbRD("LH_1")
                                    Else
                                        intLH_1 = -1
                                    End If

                                    frmHinPQDuct.mstrDuctSyu = gdbRD("DuctCode_1").ToString
                                Else
                                    sngEffect1 = 1
                                    sngEffect = sngEffectQ0 * sngEffect1
                                    If Trim(gdbRD("LH").ToString) <> "" Then
                                        intLH_1 = gdbRD("LH")
                                    Else
                                        intLH_1 = -1
                                    End If

                                    frmHinPQDuct.mstrDuctSyu = gdbRD("DuctCode").ToString
                                End If
                            Else
                                ' Other types keep the per-unit grid flow with a factor of 1 and
                                ' read only the LH and DuctCode columns.
                                sngEffect1 = 1
                                sngEffect = sngEffectQ0 * sngEffect1
                                If Trim(gdbRD("LH").ToString) <> "" Then
                                    intLH_1 = gdbRD("LH")
                                Else
                                    intLH_1 = -1
                                End If

                                frmHinPQDuct.mstrDuctSyu = gdbRD("DuctCode").ToString
                            End If
                        End If
                        ' This restores error handling, so later errors in this method reach
                        ' LocalError again.
                        On Error GoTo LocalError
                    End While
                    gdbRD.Close()

                    ' The grid model's main part number must match that of the duct record's
                    ' Hinban, taken from the last row read. On a mismatch, nothing is written to
                    ' the grid.
                    strMainPN = GetMainPN(strHinban)
                    strMainPN_FD = GetMainPN(strDBHinban)
                    If strMainPN <> strMainPN_FD Then
                        GoTo LocalExit
                    End If
                    If intKikiType = 4 Then
                        'FDがパイプ９ のときは、本体を元に計算　器具はダミー
                        GoTo LocalExit
                    End If
                    ' intMode is 1 for IsTen_In types. For cassettes it follows the pass (outlet
                    ' 0, suction 1). Otherwise it is 1 only when IsPaipe_9_In returns 1.
                    If IsTen_In(intKikiFlg_N) = 1 Then
                        intMode = 1
                    Else

                        If intKikiType = 13 Then
                            If i_Flg = 0 Then
                                intMode = 0     'カセットの一段目
                            Else
                                intMode = 1
                            End If
                        Else
                            If IsTen_In(intKikiFlg_N) = 1 Then
                                If i_Flg = 0 Then
                                    intMode = 0
                                Else
                                    intMode = 1
                                End If
                            Else
                                'パイプ系がFDとなるとき
                                If IsPaipe_9_In(intKikiFlg_N) = 1 Then
                                    intMode = 1
                                Else
                                    intMode = 0
                                End If
                            End If
                        End If
                    End If

                    If intKikiType = 41 Then
                        '器具パイプ加算用
                        frmHinPQDuct.mintKikiFlg_N = intKikiFlg_N
                    End If

                    ' SelectRASA keeps the pass direction, which later picks the output column.
                    SelectRASA = i_Flg

                    frmHinPQDuct.lblHinban.Text = strHinban
                    frmHinPQDuct.lblFDHinban.Text = strFDHinban
                    ' The numeric values go into the text boxes through implicit conversion, which
                    ' Option Strict Off allows.
                    frmHinPQDuct.txtInput(0).Text = sngMas
                    frmHinPQDuct.txtInput(1).Text = sngDPos
                    frmHinPQDuct.txtInput(2).Text = sngDlen
                    frmHinPQDuct.txtInput(3).Text = intDPos

                    frmHinPQDuct.mintKikiType = intKikiType
                    ' mintLH is indexed by direction, so the outlet and suction passes of a
                    ' cassette keep separate LH values.
                    frmHinPQDuct.mintLH(i_Flg) = intLH_1
                    frmHinPQDuct.mintKikiFlg_N = intKikiFlg_N
                    '吸込吹き出し 1:吸込み 0:吹き
                    frmHinPQDuct.mintMode = i_Flg

                    '-----------------------------
                    '配列は吹き出しと吸い込みのぶん＋ダミーデータ
                    Dim dblPPower(50) As Single
                    Dim dblSQ(50) As Single
                    Dim dblPoint(6) As Single

                    Dim intHz As Short
                    intHz = L_W.Hz

                    ' GetData runs only after the labels, inputs and mode fields above are filled.
                    Call frmHinPQDuct.GetData()

                    ' Takes SelectNoti, the frequency from L_W, intMode and the model label. The
                    ' arrays it is given are then passed to mSpline and mPQ_Plot.
                    Call GetPqPointSpline(SelectNoti, intHz, intMode, dblPPower, dblSQ, frmHinPQDuct.lblHinban.Text, sngPointP, sngPointQ, 1)

                    Dim sngQ As Single
                    sngQ = basCommon.CSngSafty(frmHinPQDuct.txtCalQ.Text)

                    mSpline(dblPPower, dblSQ)

                    mPQ_Plot(dblPPower, dblSQ, sngP, sngH)

                    ' The P result from mPQ_Plot becomes the flow that the duct-resistance step
                    ' and the display use.
                    sngQ = sngP

                    'マイナスの配管抵抗を加算
                    Call CalcDuctPipe(1, intMode, sngQ, sngh2)
                    Call DisplayPQPipeSpline(1, Trim(frmHinPQDuct.lblHinban.Text), intMode, sngQ, sngh2)

                    '１段目の台数を採用
                    If SelectRASA = 0 Then
                        '吹き出し
                        flexSelect.Item(intRow, 16) = Format(sngQ * intDaisu, "0.00")

                    Else
                        '吸込み
                        flexSelect.Item(intRow, 18) = Format(sngQ * intDaisu, "0.00")

                    End If
                    flexSelect.Item(intRow, 17) = Format(sngQ * intDaisu, "0.00")

                    ' Only the cassette outlet pass loops again. It switches to suction and
                    ' re-runs the query from the start.
                    If intKikiType = 13 Then
                        '2段目でもう一度やる
                        If i_Flg = 0 Then
                            i_Flg = 1
                            intStepCt = intStepCt + 1

                        Else
                            Exit While
                        End If
                    Else
                        'カセット型でないときはこれでおしまい
                        GoTo LocalExit
                    End If
                End While
                '2段目の台数を採用
                sngEffect1 = GetEffect(strHinban, 0)
                sngEffect = Format(basCommon.CSngSafty(flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_EffectQ0)) * intDaisu * sngEffect1, "0.00")    '台数を考慮
                flexSelect.Item(intRow, 17) = Format(sngEffect, "0.00")
            End If
        End If
' Every path ends here, including the multi-duct and switch-1 paths. frmHinPQDuct is always closed
' and disposed, and any error during that is ignored.
LocalExit:

        ' フォームをメモリから消す
        On Error Resume Next
        frmHinPQDuct.Close()
        frmHinPQDuct.Dispose()
        ' Error trapping is turned off before returning, so the Resume Next above has no effect
        ' outside this method.
        On Error GoTo 0
        Exit Sub

LocalError:
        ' This single error number bypasses ErrMsg. Execution resumes at the next statement with
        ' the LocalError trap off, until a later On Error statement turns it back on.
        If Err.Number = -2147417851 Then
            On Error GoTo 0
            Resume Next
        End If

        ' ErrMsg's return value decides whether execution resumes. Otherwise the method ends through LocalExit.
        If ErrMsg(Err.Number, "CalcPQPipe") Then
            On Error GoTo 0
            Resume Next
        End If
        Resume LocalExit
    End Sub
End Class
