Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
''' <summary>
''' Drives the duct pressure-loss screens for fan PQ curves: it loads notch buttons and the unit's
''' PQ points into frmMain.flexPQPoint, fills grille combos, and computes duct losses for a single
''' duct or for a multi-room duct with one or two grilles. Gril_Set and DisplayPrePQ_NonDuct prepare
''' a form. DisplayPQPipeNew then stores the unit's duct diameter and reference airflow in module
''' fields, and CalcDuctPipe or CalcDuctPipeMulti reuse those fields to scale each loss to a
''' requested airflow. In DisplayPrePQ_NonDuct and DisplayPQPipeNew, mintPQDuctMode 3 selects
''' frmHinPQDuctMulti and any other value selects frmHinPQDuct. A calculation run before
''' DisplayPQPipeNew uses whatever diameter and airflow the fields last held, which is zero at
''' first.
''' </summary>
Module basPqPrint

    '---------------------------------------------------------------------------------------
    ' ダクト計算（PQ線図）の共通変数
    '---------------------------------------------------------------------------------------
    Public mintPQDuctMode As Short          '1:単品ダクト 2:パイプダクト 3:複数室ダクト（グリル付）
    ''' <summary>
    ''' Read only through GrilleCount, which folds it to one or two branches.
    ''' </summary>
    Public mintGrilleCnt As Short           'グリル（室内端末）の数
    ''' <summary>
    ''' Divided by 1000 to give the branch duct diameter in metres, so 100 becomes 0.1.
    ''' </summary>
    Public mintRASizeP As Short             'グリル側の口径(mm) tbl_Hontai RA1_SizeP（無ければ SA1_SizeP）
    Public gstrNoch As String = ""          '選択ノッチ H/M/L
    Public Const sngAirDensity As Single = 1.2 '空気密度 kg/m3

    ''' <summary>
    ''' 既設、一型OH の機器フラグ（部材・合成の抵抗曲線を描かない機種）。
    ''' この版のマスタにはその機器フラグが無いため、どの KikiFlg_N とも一致しない値にしている。
    ''' </summary>
    Public Enum FKIKI8 As Integer
        HM_1 = -1
        HM_3 = -3
    End Enum

    ''' <summary>
    ''' Both fields are written only by DisplayPQPipeNew and read by the two Calc routines, so that
    ''' routine must run for the current unit before any loss calculation.
    ''' </summary>
    Private msngDuctD As Single             '本体ダクト径 D (m)  MstHinS0New.Kokei / 1000
    Private msngQs As Single                '基準風量 Qs (m3/h)  強ノッチの最大風量

    '***************************************************************************************
    '　機能：グリル品番コンボを設定する（口径が intSizeP のグリル）
    '***************************************************************************************
    Public Sub Gril_Set(ByVal cboGril As System.Windows.Forms.ComboBox, ByVal intSizeP As Short, ByVal intIdx As Short)
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        ' The query below runs on gcnMstDatabase, so the master database is opened first.
        OpenMstDB()
        cboGril.Items.Clear()
        cmd = New OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = "select * from tbl_Hood WHERE duct=? Order by Hinban_H"
        cmd.Parameters.AddWithValue("@duct", intSizeP)
        rd = cmd.ExecuteReader()
        Do While rd.Read()
            ' Only hoods for which IsGril_12 returns 1 on their KikiFlg_N are listed, so the combo
            ' can end up empty even when tbl_Hood has rows for this size.
            If IsGril_12(CLngSafty(rd("KikiFlg_N").ToString)) = 1 Then
                cboGril.Items.Add(Trim(rd("Hinban_H").ToString))
            End If
        Loop
        rd.Close()

        ' An index outside the filled list, including -1, sets no selection in this call, so a
        ' caller can fill the list without choosing an entry.
        If intIdx >= 0 And intIdx < cboGril.Items.Count Then
            cboGril.SelectedIndex = intIdx
        End If
    End Sub

    '***************************************************************************************
    '　機能：プレＰQ設定を取得する
    '　　　　ノッチボタンの表示・使用可否、PQ曲線の本数、本体のPQデータ（frmMain.flexPQPoint）、
    '　　　　排気／給気ボタンの使用可否を設定する
    '　入力：strMainPN 本体ベースPN、intMode 0:常時 1:局所（ノッチのオンオフ表）
    '***************************************************************************************
    Public Sub DisplayPrePQ_NonDuct(ByVal strMainPN As String, ByVal intMode As Short)
        ' Both forms expose controls with the same names, so one SetPrePQ serves either form.
        If mintPQDuctMode = 3 Then
            With frmHinPQDuctMulti
                SetPrePQ(strMainPN, intMode, .cboNotch, .lstNotchOnOff, .cmdNoti, .cmdRA, .cmdSA, .picPQ)
            End With
        Else
            With frmHinPQDuct
                SetPrePQ(strMainPN, intMode, .cboNotch, .lstNotchOnOff, .cmdNoti, .cmdRA, .cmdSA, .picPQ)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Three steps share only the notch count and the forms. Notch buttons come from cboNotch and
    ''' lstNotchOnOff. The RA and SA buttons depend on which SAEA rows exist. The PQ grid gets the
    ''' rows of the side chosen from those flags and SelectRASA.
    ''' </summary>
    Private Sub SetPrePQ(ByVal strMainPN As String, ByVal intMode As Short, ByVal cboNotch As System.Windows.Forms.ComboBox, _
                         ByVal lstNotchOnOff As System.Windows.Forms.ListBox, ByVal cmdNoti() As System.Windows.Forms.Button, _
                         ByVal cmdRA As System.Windows.Forms.Button, ByVal cmdSA As System.Windows.Forms.Button, _
                         ByVal picPQ As System.Windows.Forms.PictureBox)
        Dim i As Short
        Dim intNotch As Short
        Dim intNotchType As Short
        Dim intCnt As Short
        Dim intEA As Short
        Dim intSA As Short
        Dim strSAEA As String
        Dim strPN As String
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim r As Integer
        Dim intData As Short

        'ノッチ名称
        cboNotch.Items.Clear()
        GetNotch_Calc_Setting(strMainPN, intNotch, intNotchType)
        SetNotch(intNotchType, cboNotch)

        'ノッチオンオフ
        lstNotchOnOff.Items.Clear()
        SetNotchOnOff(strMainPN, intMode, lstNotchOnOff)

        intCnt = cboNotch.Items.Count
        ' At most ten notch buttons exist, so extra names are ignored; twelve notch names still
        ' show only buttons 1 to 10.
        If intCnt > 10 Then intCnt = 10

        'ノッチボタン
        For i = 0 To 9
            If i < intCnt Then
                cmdNoti(i).Visible = True
                ' With a single notch the caption leaves out the notch name.
                If intCnt = 1 Then
                    cmdNoti(i).Text = "計算開始"
                Else
                    cmdNoti(i).Text = Trim(cboNotch.Items(i).ToString) & "ﾉｯﾁ　計算開始"
                End If
                ' lstNotchOnOff holds 1-based notch numbers as strings, so button i is enabled
                ' when the list contains i + 1. An empty list enables every shown button.
                If lstNotchOnOff.Items.Count = 0 Then
                    cmdNoti(i).Enabled = True
                Else
                    cmdNoti(i).Enabled = lstNotchOnOff.Items.Contains(CStr(i + 1))
                End If
            ElseIf i = 0 Then
                'ノッチ設定なし
                cmdNoti(i).Visible = True
                cmdNoti(i).Text = "計算開始"
                cmdNoti(i).Enabled = True
            Else
                cmdNoti(i).Visible = False
            End If
        Next i
        ' Zero is raised to one to match that single start button, so at least one curve is
        ' counted.
        If intCnt = 0 Then intCnt = 1
        ' PQ_PlotPipeSpline draws curves 1 to picPQ.Tag.
        picPQ.Tag = intCnt

        '本体のPQデータ（排気 EA / 給気 SA）
        strPN = GetMainPN_D(strMainPN)
        ' Each flag becomes 1 when at least one row of that side exists. Any SAEA value other than
        ' SA counts as exhaust.
        intEA = 0
        intSA = 0
        cmd = New OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = "select * from tbl_fan_pq WHERE PN=? AND Hz=?"
        ' A Nothing part number from GetMainPN_D is sent as an empty string.
        cmd.Parameters.AddWithValue("@PN", If(strPN, ""))
        cmd.Parameters.AddWithValue("@Hz", L_W.Hz)
        rd = cmd.ExecuteReader()
        Do While rd.Read()
            If Trim(rd("SAEA").ToString) = "SA" Then
                intSA = 1
            Else
                intEA = 1
            End If
        Loop
        rd.Close()
        cmdRA.Enabled = (intEA = 1)
        cmdSA.Enabled = (intSA = 1)

        ' 排気データが無い排気選択は給気になる（GetData と同じ判定）
        If SelectRASA = 0 And intEA = 0 Then
            ' An exhaust selection with no exhaust data falls back to supply. A supply selection
            ' stays SA even when no SA rows exist, and then the grid below gets no rows.
            strSAEA = "SA"
        ElseIf SelectRASA = 0 Then
            strSAEA = "EA"
        Else
            strSAEA = "SA"
        End If

        With frmMain.flexPQPoint
            .Rows.Clear()
            ' The grid needs the fixed columns plus 51 more starting at PQCode.Data. It is only
            ' widened here, never narrowed.
            If .ColumnCount < PQCode.Data + 51 Then .ColumnCount = PQCode.Data + 51
            cmd.CommandText = "select * from tbl_fan_pq WHERE PN=? AND Hz=? AND SAEA=? Order by Noti"
            ' The command is reused, so its two earlier parameters are cleared before the three
            ' for this query are bound in placeholder order.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@PN", If(strPN, ""))
            cmd.Parameters.AddWithValue("@Hz", L_W.Hz)
            cmd.Parameters.AddWithValue("@SAEA", strSAEA)
            rd = cmd.ExecuteReader()
            Do While rd.Read()
                ' Rows.Add returns the new row's index, and that index is also stored as the row's
                ' key.
                r = .Rows.Add()
                .Item(PQCode.key, r).Value = r
                .Item(PQCode.Hinban, r).Value = strPN
                .Item(PQCode.EA, r).Value = strSAEA
                .Item(PQCode.Noti, r).Value = CIntSafty(rd("Noti").ToString)
                .Item(PQCode.Hz, r).Value = L_W.Hz
                .Item(PQCode.QPA, r).Value = Trim(rd("QPa").ToString)
                intData = CIntSafty(rd("data").ToString)
                ' At most 20 points per curve are copied; a data count of 25 copies d1 to d20 into
                ' columns PQCode.Data to PQCode.Data + 19.
                If intData > 20 Then intData = 20
                .Item(PQCode.DCnt, r).Value = intData
                For i = 1 To intData
                    .Item(PQCode.Data + i - 1, r).Value = CSngSafty(rd("d" & i).ToString)
                Next i
            Loop
            rd.Close()
        End With
    End Sub

    '***************************************************************************************
    '　機能：配管表示（本体のダクト径と基準風量・基準動圧）
    '***************************************************************************************
    Public Sub DisplayPQPipeNew(ByVal strMainPN As String)
        Dim sngQData(50) As Single
        Dim sngPData(50) As Single
        Dim sngMaxQ As Single
        Dim sngMaxP As Single
        Dim intHz As Short
        Dim sngPv As Single
        Dim sngDb As Single
        Dim sngQsb As Single
        Dim sngPvb As Single
        Dim intCnt As Short
        Dim k As Short

        ' A missing MstHinS0New row leaves the diameter at 0.
        msngDuctD = GetDuctD(strMainPN)

        '基準風量は強ノッチの最大風量
        intHz = L_W.Hz
        GetPqPointSpline(1, intHz, SelectRASA, sngQData, sngPData, strMainPN, sngMaxQ, sngMaxP, 1)
        ' The maximum airflow of that curve becomes the reference airflow Qs that both Calc
        ' routines scale against.
        msngQs = sngMaxQ
        sngPv = Cal_Ps(msngQs, msngDuctD)

        If mintPQDuctMode = 3 Then
            intCnt = GrilleCount()
            sngDb = mintRASizeP / 1000
            ' The reference airflow is split evenly across branches; Qs 300 with two grilles gives
            ' 150 per branch, at diameter mintRASizeP / 1000.
            sngQsb = msngQs / intCnt
            sngPvb = Cal_Ps(sngQsb, sngDb)
            With frmHinPQDuctMulti.flexDuctCalc
                ' Branch values go in columns 4 to 3 + intCnt, so with one grille only column 4 is
                ' filled here.
                For k = 4 To 3 + intCnt
                    .SetData(4, k, VB.Format(sngDb, "0.000"))
                    .SetData(5, k, VB.Format(sngQsb, "0.00"))
                    .SetData(6, k, VB.Format(sngPvb, "0.00"))
                    .SetData(10, k, VB.Format(sngQsb, "0.00"))
                    .SetData(11, k, VB.Format(sngDb, "0.000"))
                    .SetData(12, k, VB.Format(sngPvb, "0.00"))
                Next k
                ' Main-duct reference values are written once, in column 4, rows 20 to 22 and 29
                ' to 31.
                .SetData(20, 4, VB.Format(msngQs, "0.00"))
                .SetData(21, 4, VB.Format(msngDuctD, "0.000"))
                .SetData(22, 4, VB.Format(sngPv, "0.00"))
                .SetData(29, 4, VB.Format(msngDuctD, "0.000"))
                .SetData(30, 4, VB.Format(msngQs, "0.00"))
                .SetData(31, 4, VB.Format(sngPv, "0.00"))
            End With
        Else
            With frmHinPQDuct.flexDuctCalc
                ' In the single-duct form the reference values sit in column 2, rows 1 to 3 and 10
                ' to 12, the same cells CalcDuctPipe rewrites.
                .SetData(1, 2, VB.Format(msngQs, "0.00"))
                .SetData(2, 2, VB.Format(msngDuctD, "0.000"))
                .SetData(3, 2, VB.Format(sngPv, "0.00"))
                .SetData(10, 2, VB.Format(msngDuctD, "0.000"))
                .SetData(11, 2, VB.Format(msngQs, "0.00"))
                .SetData(12, 2, VB.Format(sngPv, "0.00"))
            End With
        End If
    End Sub

    '***************************************************************************************
    '　機能：本体のダクト径 D (m)（MstHinS0New.Kokei / 1000、行が無ければ 0）
    '***************************************************************************************
    Public Function GetDuctD(ByVal strMainPN As String) As Single
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        GetDuctD = 0
        cmd = New OleDbCommand
        cmd.Connection = gcnMstDatabase
        cmd.CommandText = "select * from MstHinS0New WHERE MainPN=?"
        cmd.Parameters.AddWithValue("@MainPN", If(strMainPN, ""))
        rd = cmd.ExecuteReader()
        If rd.Read() Then
            ' Kokei comes from the first matching row only. The / operator divides as floating
            ' point, so a Kokei of 150 gives 0.15 m, not 0.
            GetDuctD = CIntSafty(rd("Kokei").ToString) / 1000
        End If
        rd.Close()
    End Function

    '***************************************************************************************
    '　機能：単品ダクトの圧力損失 Pr=(ｲ)+(ﾛ)（frmHinPQDuct の入力値）
    '　入力：intRes -1:計算のみ 0:入力風量で計算（lblP1・txtCalQ に表示） 1:運転点で計算
    '　　　　intRASA 0:排気 1:給気、sngQ 風量(m3/h)
    '　出力：sngP 圧力損失(Pa)
    '***************************************************************************************
    Public Sub CalcDuctPipe(ByVal intRes As Short, ByVal intRASA As Short, ByRef sngQ As Single, ByRef sngP As Single)
        Dim sngLambda As Single
        Dim sngZetaB As Single
        Dim sngDlen As Single
        Dim sngDpos As Single
        Dim sngZeta As Single
        Dim sngPv As Single
        Dim sngP1 As Single
        Dim sngP2 As Single

        With frmHinPQDuct
            sngLambda = CSngSafty(.txtInput(0).Text)
            sngZetaB = CSngSafty(.txtInput(1).Text)
            sngDlen = CSngSafty(.txtInput(2).Text)
            ' txtInput(3) is read as a whole number, so a fractional entry is not kept.
            sngDpos = CIntSafty(.txtInput(3).Text)
            '室外端末 ζ（intRASA 側の値が GetData で表示されている）
            If .mintZetaHand = 1 Then
                sngZeta = CSngSafty(.txtZeta.Text)
            Else
                sngZeta = CSngSafty(.lblP.Text)
            End If
        End With

        ' Pv is taken at the reference airflow and the main diameter, not at sngQ. The sngQ and
        ' msngQs pair passed to both parts carries the airflow scaling.
        sngPv = Cal_Ps(msngQs, msngDuctD)
        '(ｲ)=[(6)×(5)/(3)+(7)×(8)]×(4)×[(1)/(2)]^2
        sngP1 = Cal_P1Du(sngLambda, sngDlen, msngDuctD, sngZetaB, sngDpos, sngPv, sngQ, msngQs)
        '(ﾛ)=(5)×(4)×[(1)/(3)]^2
        sngP2 = Cal_P1Bu(sngPv, sngZeta, sngQ, msngQs)
        ' sngQ is ByRef but is only read. sngP returns the sum of both parts.
        sngP = sngP1 + sngP2

        ' With intRes -1 the loss is returned without touching any control.
        If intRes = -1 Then Exit Sub

        ' Column 2, rows 0 to 15, lists the inputs and partial results term by term, ending with
        ' the total in row 15.
        With frmHinPQDuct.flexDuctCalc
            .SetData(0, 2, VB.Format(sngQ, "0.00"))
            .SetData(1, 2, VB.Format(msngQs, "0.00"))
            .SetData(2, 2, VB.Format(msngDuctD, "0.000"))
            .SetData(3, 2, VB.Format(sngPv, "0.00"))
            .SetData(4, 2, sngDlen)
            .SetData(5, 2, sngLambda)
            .SetData(6, 2, sngZetaB)
            .SetData(7, 2, sngDpos)
            .SetData(8, 2, VB.Format(sngP1, "0.00"))
            .SetData(9, 2, VB.Format(sngQ, "0.00"))
            .SetData(10, 2, VB.Format(msngDuctD, "0.000"))
            .SetData(11, 2, VB.Format(msngQs, "0.00"))
            .SetData(12, 2, VB.Format(sngPv, "0.00"))
            .SetData(13, 2, sngZeta)
            .SetData(14, 2, VB.Format(sngP2, "0.00"))
            .SetData(15, 2, VB.Format(sngP, "0.00"))
        End With

        ' Only intRes 0 echoes the result to lblP1 and txtCalQ. intRes 1 stops after filling the
        ' grid.
        If intRes = 0 Then
            frmHinPQDuct.lblP1.Text = VB.Format(sngP, "0.00")
            frmHinPQDuct.txtCalQ.Text = VB.Format(sngQ, "0.00")
        End If
    End Sub

    '***************************************************************************************
    '　機能：複数室ダクトの圧力損失 Pr=(ｲ)+(ﾛ)+(ﾊ)+(ﾆ)（frmHinPQDuctMulti の入力値）
    '　　　　風量はグリル数で等分し、室内端末(ｲ)＋２次ダクト(ﾛ)の大きい方の系統を採る
    '　入力・出力：CalcDuctPipe と同じ
    '***************************************************************************************
    Public Sub CalcDuctPipeMulti(ByVal intRes As Short, ByVal intRASA As Short, ByRef sngQ As Single, ByRef sngP As Single)
        Dim k As Short
        Dim intCnt As Short
        Dim sngQb As Single
        Dim sngQsb As Single
        Dim sngDb As Single
        Dim sngPvb As Single
        Dim sngPv As Single
        Dim sngZetaA(1) As Single
        Dim sngLambda(2) As Single
        Dim sngZetaB(2) As Single
        Dim sngDlen(2) As Single
        Dim sngDpos(2) As Single
        Dim sngPi(1) As Single
        Dim sngPro(1) As Single
        Dim sngBranch As Single
        Dim sngPha As Single
        Dim sngPni As Single
        Dim sngZeta As Single
        Dim intRow As Short

        intCnt = GrilleCount()

        With frmHinPQDuctMulti
            For k = 0 To 2
                ' txtInput holds three groups of four inputs. Groups 0 and 1 are the two branch
                ' ducts and group 2 is the primary duct, so group 2 uses indices 8 to 11.
                sngLambda(k) = CSngSafty(.txtInput(4 * k).Text)
                sngZetaB(k) = CSngSafty(.txtInput(4 * k + 1).Text)
                sngDlen(k) = CSngSafty(.txtInput(4 * k + 2).Text)
                sngDpos(k) = CIntSafty(.txtInput(4 * k + 3).Text)
            Next k
            sngZetaA(0) = CSngSafty(.txtZetaA1.Text)
            sngZetaA(1) = CSngSafty(.txtZetaA2.Text)
            If .mintZetaHandB1 = 1 Then
                sngZeta = CSngSafty(.txtZeta.Text)
            Else
                sngZeta = CSngSafty(.lblP.Text)
            End If
        End With

        '室内端末・２次ダクト（１系統分の風量）
        sngQb = sngQ / intCnt
        ' Both the requested and reference airflows are divided by the branch count, so each
        ' branch keeps the main duct's Q to Qs ratio; Q 240 and Qs 300 with two grilles give 120
        ' and 150.
        sngQsb = msngQs / intCnt
        sngDb = mintRASizeP / 1000
        sngPvb = Cal_Ps(sngQsb, sngDb)
        ' sngBranch starts at 0 and keeps the largest branch sum; branch sums of 20 and 25 Pa give
        ' 25.
        sngBranch = 0
        ' The loop ends at intCnt - 1, which GrilleCount keeps at 1 or less, matching the
        ' two-element arrays.
        For k = 0 To intCnt - 1
            '(ｲ)=(5)×(4)×[(1)/(3)]^2
            sngPi(k) = Cal_P1Bu(sngPvb, sngZetaA(k), sngQb, sngQsb)
            '(ﾛ)=[(6)×(5)/(3)+(7)×(8)]×(4)×[(1)/(2)]^2
            sngPro(k) = Cal_P1Du(sngLambda(k), sngDlen(k), sngDb, sngZetaB(k), sngDpos(k), sngPvb, sngQb, sngQsb)
            If sngPi(k) + sngPro(k) > sngBranch Then sngBranch = sngPi(k) + sngPro(k)
        Next k

        '１次ダクト(ﾊ)・室外端末(ﾆ)（本体風量）
        sngPv = Cal_Ps(msngQs, msngDuctD)
        sngPha = Cal_P1Du(sngLambda(2), sngDlen(2), msngDuctD, sngZetaB(2), sngDpos(2), sngPv, sngQ, msngQs)
        sngPni = Cal_P1Bu(sngPv, sngZeta, sngQ, msngQs)
        ' The larger branch is added once, not both; a 25 Pa branch plus 30 Pa primary duct and 10
        ' Pa outdoor terminal gives 65 Pa.
        sngP = sngBranch + sngPha + sngPni

        If intRes = -1 Then Exit Sub

        With frmHinPQDuctMulti.flexDuctCalc
            For k = 0 To 1
                ' With one grille, column 5 is blanked in rows 3 to 17, so a second branch left
                ' from an earlier two-grille run does not remain.
                If k < intCnt Then
                    .SetData(3, 4 + k, VB.Format(sngQb, "0.00"))
                    .SetData(4, 4 + k, VB.Format(sngDb, "0.000"))
                    .SetData(5, 4 + k, VB.Format(sngQsb, "0.00"))
                    .SetData(6, 4 + k, VB.Format(sngPvb, "0.00"))
                    .SetData(7, 4 + k, sngZetaA(k))
                    .SetData(8, 4 + k, VB.Format(sngPi(k), "0.00"))
                    .SetData(9, 4 + k, VB.Format(sngQb, "0.00"))
                    .SetData(10, 4 + k, VB.Format(sngQsb, "0.00"))
                    .SetData(11, 4 + k, VB.Format(sngDb, "0.000"))
                    .SetData(12, 4 + k, VB.Format(sngPvb, "0.00"))
                    .SetData(13, 4 + k, sngDlen(k))
                    .SetData(14, 4 + k, sngLambda(k))
                    .SetData(15, 4 + k, sngZetaB(k))
                    .SetData(16, 4 + k, sngDpos(k))
                    .SetData(17, 4 + k, VB.Format(sngPro(k), "0.00"))
                Else
                    For intRow = 3 To 17
                        .SetData(intRow, 4 + k, "")
                    Next intRow
                End If
            Next k
            '本体吸込み（大きい方の系統）
            .SetData(4, 6, VB.Format(sngBranch, "0.00"))
            ' Primary-duct and outdoor-terminal values fill column 4 from row 19, with the total
            ' in row 34.
            .SetData(19, 4, VB.Format(sngQ, "0.00"))
            .SetData(20, 4, VB.Format(msngQs, "0.00"))
            .SetData(21, 4, VB.Format(msngDuctD, "0.000"))
            .SetData(22, 4, VB.Format(sngPv, "0.00"))
            .SetData(23, 4, sngDlen(2))
            .SetData(24, 4, sngLambda(2))
            .SetData(25, 4, sngZetaB(2))
            .SetData(26, 4, sngDpos(2))
            .SetData(27, 4, VB.Format(sngPha, "0.00"))
            .SetData(28, 4, VB.Format(sngQ, "0.00"))
            .SetData(29, 4, VB.Format(msngDuctD, "0.000"))
            .SetData(30, 4, VB.Format(msngQs, "0.00"))
            .SetData(31, 4, VB.Format(sngPv, "0.00"))
            .SetData(32, 4, sngZeta)
            .SetData(33, 4, VB.Format(sngPni, "0.00"))
            .SetData(34, 4, VB.Format(sngP, "0.00"))
        End With

        If intRes = 0 Then
            frmHinPQDuctMulti.lblP1.Text = VB.Format(sngP, "0.00")
            frmHinPQDuctMulti.txtCalQ.Text = VB.Format(sngQ, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' 風量を分ける系統数（グリル数、1 または 2）。
    ''' </summary>
    Private Function GrilleCount() As Short
        ' Any count of 2 or more gives 2 and anything lower, including 0, gives 1. Divisions by
        ' the count therefore never divide by zero, and branch indexes stay within the two-element
        ' arrays.
        If mintGrilleCnt >= 2 Then Return 2
        Return 1
    End Function

End Module
