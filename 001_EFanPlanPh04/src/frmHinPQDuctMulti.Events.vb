Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmHinPQDuctMulti
	Inherits System.Windows.Forms.Form

#Region " 画面の初期処理"

    ''' <summary>
    ''' Tag "Initialize" makes the combo, text and checkbox handlers return early until Activated
    ''' finishes its first setup. Mode 0 is the cmdRA side.
    ''' </summary>
    Private Sub frmHinPQDuctMulti_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Me.Tag = "Initialize"

        InitilizeControls()
        mintMode = 0
    End Sub

    '***************************************************************************************
    '　機能：初回表示時に機器情報・グリル・ダクト種類を設定して計算する
    '***************************************************************************************
    Private Sub frmHinPQDuctMulti_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim strHinban As String
        Dim strDuctCode As String
        Dim intKikiSw As Integer
        Dim intX As Short
        Dim intSyu As Short
        Dim strLstSel As String

        ' Activated runs each time the form gains focus. The Tag test lets this setup run only
        ' once, because Tag is set to "" further down.
        If Me.Tag <> "Initialize" Then Exit Sub

        cmdApply.Enabled = False
        ' The hand-entry ζ flags are reset here; GetData sets them again through chkZetaHandMulti.
        mintZetaHandB1 = 0
        mintZetaHandA1 = 0
        mintZetaHandA2 = 0

        lblKiki.Text = mstrKikiType
        lblHinban.Text = mstrHinban
        lblFDHinban.Text = mstrFDHinban

        ' Master lookups use the main part number from GetMainPN, while the labels keep the full
        ' number.
        strHinban = GetMainPN(mstrHinban)
        strDuctCode = ""

        '本体ダクト径
        msngKokei = GetDuctD(strHinban)
        gcmdMst.Parameters.Clear()

        'ダクト種類を取得
        intKikiSw = GetKikiFlg_N(strHinban)
        ' Only the first tblKikiFlg row for the product's flag is read, and its DuctCode is the
        ' default duct type.
        gcmdMst.CommandText = "select * from tblKikiFlg WHERE KikiFlg_N=? Order by KikiFlg_N"
        gcmdMst.Parameters.AddWithValue("?", intKikiSw)
        gdbRDMst = gcmdMst.ExecuteReader
        If gdbRDMst.Read Then
            strDuctCode = gdbRDMst("DuctCode").ToString
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        ' 機器フラグよりダクト種類をセット
        If strDuctCode = "" Then
            ' These tests run in order, and a later match overwrites an earlier one. Example: a
            ' flag that passes both IsKityou_51 and IsQhi_All ends with Z9, and IsTyuukan
            ' overrides every test above it.
            If IsKityou_51(intKikiSw) = 1 Then strDuctCode = "D0"
            If IsKityou_53(intKikiSw) = 1 Then strDuctCode = "D0"
            If IsKityou_52(intKikiSw) = 1 Then strDuctCode = "F0"
            If IsQhi_All(intKikiSw) = 1 Then strDuctCode = "Z9"
            If IsPaipe_All(intKikiSw) = 1 Then strDuctCode = "Z0"
            If IsTyuukan(intKikiSw) = 1 Then strDuctCode = "F0"
        End If

        '排気／給気（グリル側の口径が給気側だけの機種は給気）
        cmdQhi(1).Visible = False
        gcmdMst.Parameters.Clear()
        gcmdMst.CommandText = "select * from tbl_Hontai WHERE MainPN=? Order by MainPN"
        gcmdMst.Parameters.AddWithValue("?", strHinban)
        gdbRDMst = gcmdMst.ExecuteReader
        If gdbRDMst.Read Then
            If CIntSafty(gdbRDMst("RA1_SizeP").ToString) = 0 Then
                cmdQhi(0).Visible = False
                cmdQhi(1).Visible = True
                cmdQhi(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                cmdQhi(1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                mintMode = 1
            End If
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        'グリル
        basPqPrint.Gril_Set(cboGril_0, basPqPrint.mintRASizeP, 0)
        ' Both grille combos are filled for the RA size and start with the same grille text. With
        ' one grille, terminal 2 is switched off and its checkbox is hidden.
        cboGril_0.Text = "FY-GLP04"
        If basPqPrint.mintGrilleCnt = 2 Then
            basPqPrint.Gril_Set(cboGril_1, basPqPrint.mintRASizeP, 0)
            cboGril_1.Text = "FY-GLP04"
        Else
            ' グリル１個の機種は室内端末（２）を使わない
            chkNonUse.Visible = False
            SetGrille2(False)
        End If

        ' SelectRASA must follow the mode chosen above before GetData reads ζ values and curves
        ' for it.
        SelectRASA = mintMode
        ' 機器風量
        txtInput(12).Text = frmHinban.lblQ.Text

        ' From here on the change handlers react. The three codes are cleared so that only what
        ' GetData reads fills them.
        Me.Tag = ""
        mstrDuctSyu_0 = ""
        mstrDuctSyu_1 = ""
        mstrDuctSyu_2 = ""
        GetData()

        'ﾀﾞｸﾄリストに無いものは、標準ダクトに戻す
        If mintRevSw = 1 Then
            ' intSyu stays 0 when the primary code is empty, is not in the current list, or sits
            ' at index 0, and each of these cases shows the message.
            intSyu = 0
            For intX = 0 To lstSyurui.Items.Count - 1
                If mstrDuctSyu_2 <> "" And lstSyurui.Items(intX) = mstrDuctSyu_2 Then
                    intSyu = intX
                    Exit For
                End If
            Next
            If intSyu = 0 Then
                MsgBox("客先仕様に無いダクト種類を使用しています。" & vbCrLf & _
                       "「標準リストに戻す」をONにします。", MsgBoxStyle.Information, "ダクト種類")
                ' The code is saved before the checkbox change and restored after it, so the
                ' stored primary code survives the list reload done by that checkbox's handler.
                strLstSel = mstrDuctSyu_2
                chkKikiListPes.Checked = True
                mstrDuctSyu_2 = strLstSel
            End If
        End If

        ' A position with no stored code takes the product's default code found above.
        If mstrDuctSyu_0 = "" Then mstrDuctSyu_0 = strDuctCode
        If mstrDuctSyu_1 = "" Then mstrDuctSyu_1 = strDuctCode
        If mstrDuctSyu_2 = "" Then mstrDuctSyu_2 = strDuctCode

        ' A code that is not in lstSyurui maps to index 0, the direct-input entry.
        mintSyu_0 = FindDuctSyu(mstrDuctSyu_0)
        mintSyu_1 = FindDuctSyu(mstrDuctSyu_1)
        mintSyu_2 = FindDuctSyu(mstrDuctSyu_2)
        ' SelectedIndex raises the change handler only when the index changes.
        cboSyu_0.SelectedIndex = mintSyu_0
        cboSyu_1.SelectedIndex = mintSyu_1
        cboSyu_2.SelectedIndex = mintSyu_2

    End Sub

    ''' <summary>
    ''' Index of a duct code in lstSyurui, 0 (the direct-input entry) when not listed.
    ''' </summary>
    Private Function FindDuctSyu(ByVal strCode As String) As Short
        Dim intX As Short

        For intX = 0 To lstSyurui.Items.Count - 1
            If lstSyurui.Items(intX) = strCode Then Return intX
        Next
        Return 0
    End Function

    ''' <summary>
    ''' 室内端末（２）の入力欄と計算表の列を使う／使わないにする。
    ''' </summary>
    Private Sub SetGrille2(ByVal blnUse As Boolean)
        Dim intX As Short

        cboGril_1.Enabled = blnUse
        cboSyu_1.Enabled = blnUse
        ' Boxes 4 to 7 are terminal 2's group (4 × 1 + 0 to 3): λ, ζ, duct length and position, as
        ' UpdateDuctPipeData stores them.
        For intX = 4 To 7
            txtInput(intX).Enabled = blnUse
        Next
        txtRoom_1.Enabled = blnUse
        txtZetaA2.Enabled = blnUse
        If blnUse Then
            ' Column 5 of the calculation grid belongs to terminal 2. A width of 0 hides it;
            ' otherwise it is 3.5 times the width of lblDummy.
            flexDuctCalc.Cols(5).WidthDisplay = CInt(lblDummy.Width * 3.5)
        Else
            flexDuctCalc.Cols(5).WidthDisplay = 0
        End If
    End Sub

#End Region

#Region " データ読込・計算"

    '***************************************************************************************
    '　機能：保存データを読込み、PQ線図とダクト計算を表示する
    '***************************************************************************************
    Public Sub GetData()
        Dim intB As Short
        Dim intC As Short
        Dim intNum As Short
        Dim strPN As String
        Dim strMsg As String
        Dim sngP As Single
        Dim sngRes As Single
        Dim sngP1 As Single

        'ζ値の手入力判定（室外端末・室内端末）
        chkZetaHandMulti(Trim(lblFDHinban.Text), 0)
        chkZetaHandMulti(Trim(cboGril_0.Text), 1)
        chkZetaHandMulti(Trim(cboGril_1.Text), 2)

        ReadDuctPipeData() ' 配管ダクトデータ読込

        strPN = lblHinban.Text
        strMsg = GetMainPN(strPN)
        'プレＰQ設定を取得
        DisplayPrePQ_NonDuct(strMsg, 0)

        ' If exhaust is disabled, a selection of exhaust is turned into supply.
        If cmdRA.Enabled = False And SelectRASA = 0 Then
            SelectRASA = 1
        End If

        ' For the outdoor terminal, the ζ goes to the editable box when it is hand-entry and to
        ' the label otherwise.
        sngP = GetZeta(Trim(lblFDHinban.Text), SelectRASA, 0)
        If mintZetaHandB1 = 1 Then
            txtZeta.Text = sngP
        Else
            lblP.Text = sngP
        End If
        txtZetaA1.Text = GetZeta(Trim(cboGril_0.Text), SelectRASA, 1)
        txtZetaA2.Text = GetZeta(Trim(cboGril_1.Text), SelectRASA, 2)

        DisplayPQPipeNew(GetMainPN(strPN)) ' 配管表示

        ' The drawing starts at notch letter H, the same letter that cmdCalc_Click sets for button
        ' 0.
        intB = SelectRASA
        gstrNoch = "H"

        ' gintCalcTei is 0 when the airflow box reads 0; cmdCalc_Click sets it back to 1.
        If CSngSafty(txtInput(12).Text) = 0 Then
            gintCalcTei = 0
        Else
            gintCalcTei = 1
        End If

        ' The curve is drawn only when a product number is shown.
        If Trim(lblHinban.Text) <> "" Then
            intNum = 1
            strMsg = Trim(lblHinban.Text)
            sngRes = CSngSafty(txtInput(12).Text)
            sngP1 = CSngSafty(lblP1.Text)
            DisplayPQPipeSpline(intNum, strMsg, intB, sngRes, sngP1)
        End If

        ' mintLH keeps the chosen notch for each mode, and -1 means none. In that case columns 4
        ' to 6 of the grid rows from row 3 are cleared and Apply stays disabled. Otherwise the
        ' saved notch is clicked again; mintNoti_On, taken from mintRevSw, decides whether that
        ' click crosses the curves (1) or clears the results (0).
        If mintLH(mintMode) = -1 Then
            For intC = 3 To flexDuctCalc.Rows.Count - 1
                flexDuctCalc.SetData(intC, 4, "")
                flexDuctCalc.SetData(intC, 5, "")
                flexDuctCalc.SetData(intC, 6, "")
            Next
            cmdApply.Enabled = False 'アプライ不可
            Exit Sub
        Else
            If mintRevSw = 0 Then
                mintNoti_On = 0
            Else
                mintNoti_On = 1
            End If
            cmdCalc_Click(cmdNoti(mintLH(mintMode)), New System.EventArgs())
            cmdApply.Enabled = True 'アプライ可
        End If

    End Sub

    ''' <summary>
    ''' For the listed product flags the ζ is typed in instead of read from tbl_hood. intNo 0 is
    ''' the outdoor terminal (txtZeta / lblP), 1 and 2 the indoor terminals (txtZetaA1 / A2).
    ''' </summary>
    Public Sub chkZetaHandMulti(ByVal strHinban As String, ByVal intNo As Short)
        Dim intHand As Short

        Select Case GetKikiFlg_N(strHinban)
            Case 143400, 130900 'フードチャン
                intHand = 1
            Case 151000 'ワールド天井扇バランス型
                intHand = 1
            Case Else
                intHand = 0
        End Select

        ' For terminal 0, visibility switches between txtZeta and lblP. For terminals 1 and 2 the
        ' box stays visible and only its read-only state changes.
        Select Case intNo
            Case 0
                mintZetaHandB1 = intHand
                If intHand = 1 Then
                    lblP.Visible = False
                    txtZeta.Visible = True
                Else
                    lblP.Visible = True
                    txtZeta.Visible = False
                End If
            Case 1
                mintZetaHandA1 = intHand
                txtZetaA1.ReadOnly = (intHand = 0)
            Case 2
                mintZetaHandA2 = intHand
                txtZetaA2.ReadOnly = (intHand = 0)
        End Select

    End Sub

    ''' <summary>
    ''' A nonzero typed ζ wins for a hand-entry terminal. Otherwise the first tbl_hood row is
    ''' used: zetaEA for exhaust (intSA 0), zetaOA otherwise, and 0 when no row matches.
    ''' </summary>
    Private Function GetZeta(ByVal strHinban As String, ByVal intSA As Short, ByVal intNo As Short) As Single
        Dim sngZeta As Single = 0
        Dim intHand As Short
        Dim txtHand As System.Windows.Forms.TextBox

        Select Case intNo
            Case 0
                intHand = mintZetaHandB1
                txtHand = txtZeta
            Case 1
                intHand = mintZetaHandA1
                txtHand = txtZetaA1
            Case Else
                intHand = mintZetaHandA2
                txtHand = txtZetaA2
        End Select
        ' A hand-entry terminal whose box reads 0 falls through to the table value. Example:
        ' mintZetaHandA1 is 1 and txtZetaA1 shows 0, so tbl_hood supplies the ζ.
        If intHand = 1 Then
            sngZeta = CSngSafty(txtHand.Text)
            If sngZeta <> 0 Then Return sngZeta
        End If

        gcmdMst.Parameters.Clear()
        gcmdMst.CommandText = "select * from tbl_hood WHERE Hinban_H=? Order by duct,Hinban_H"
        gcmdMst.Parameters.AddWithValue("?", strHinban)
        gdbRDMst = gcmdMst.ExecuteReader
        ' Because the rows are ordered by duct and then by Hinban_H, the first row read has the
        ' lowest duct value.
        If gdbRDMst.Read Then
            If intSA = 0 Then
                sngZeta = CSngSafty(gdbRDMst("zetaEA").ToString)
            Else
                sngZeta = CSngSafty(gdbRDMst("zetaOA").ToString)
            End If
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
        Return sngZeta

    End Function

    '***************************************************************************************
    '　機能：ノッチボタン（計算開始）
    '***************************************************************************************
    Private Sub cmdCalc_0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalc_0.GotFocus, cmdCalc_1.GotFocus, cmdCalc_2.GotFocus, cmdCalc_3.GotFocus, cmdCalc_4.GotFocus, cmdCalc_5.GotFocus, cmdCalc_6.GotFocus, cmdCalc_7.GotFocus, cmdCalc_8.GotFocus, cmdCalc_9.GotFocus
        ' When a notch button gains focus, the next click does the full curve crossing;
        ' cmdCalc_Click resets the flag to 0 at its end, so calls made from code without focus do
        ' not cross the curves.
        mintNoti_On = 1
    End Sub

    Public Sub cmdCalc_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdCalc_0.Click, cmdCalc_1.Click, cmdCalc_2.Click, cmdCalc_3.Click, cmdCalc_4.Click, cmdCalc_5.Click, cmdCalc_6.Click, cmdCalc_7.Click, cmdCalc_8.Click, cmdCalc_9.Click
        Dim Index As Short
        Dim intColCnt As Short
        Dim intA As Short
        Dim intAHz As Short
        Dim sngA1 As Single
        Dim sngP As Single
        Dim sngQ As Single
        Dim sngQ1 As Single
        Dim sngCalQ As Single
        Dim sngCalP As Single
        Dim sngPointQ As Single
        Dim sngPointP As Single
        Dim intRes As Short
        Dim strPN As String
        Dim sngQData(50) As Single
        Dim sngPData(50) As Single

        ' The index is parsed from the name after "cmdCalc_". Example: cmdCalc_3 gives Index 3 and
        ' SelectNoti 4.
        Index = CShort(Mid(Sender.name, Len("cmdCalc_") + 1))
        SelectNoti = Index + 1
        gintNoch = SelectNoti

        ' ダクト計算のノッチ選択ボタンの初期化
        For intColCnt = 0 To cboNotch.Items.Count - 1
            If intColCnt > 9 Then Exit For
            If intColCnt = SelectNoti - 1 Then
                cmdNoti(intColCnt).BackColor = System.Drawing.Color.LightSalmon
            Else
                cmdNoti(intColCnt).BackColor = System.Windows.Forms.Control.DefaultBackColor
            End If
        Next

        sngA1 = CSngSafty(txtInput(12).Text)
        intA = SelectRASA
        ' gintCalcTei is forced to 1 here, whatever the airflow box holds.
        gintCalcTei = 1

        ' Only notches 0 to 2 set a letter; middle and low notches ignore the airflow box.
        Select Case Index
            Case 0
                gstrNoch = "H"
            Case 1
                gstrNoch = "M"
                sngA1 = 0
            Case 2
                gstrNoch = "L"
                sngA1 = 0
        End Select

        ' The notch is stored per mode, so GetData, ReCalc and Apply use the notch of the current
        ' mode.
        mintLH(mintMode) = Index

        intRes = 0
        ' The first pass (intRes 0) uses the airflow from the box, and the pressure comes back in
        ' sngP.
        CalcDuctPipeMulti(intRes, intA, sngA1, sngP) ' 計算静圧を表示

        strPN = Trim(lblHinban.Text)
        sngQ = CSngSafty(lblP1.Text)
        DisplayPQPipeSpline(intRes, strPN, intA, sngA1, sngQ)

        intAHz = L_W.Hz
        ' GetPqPointSpline fills sngQData and sngPData with the fan curve for this notch, the
        ' supply frequency and the mode; the crossing below reads these arrays.
        GetPqPointSpline(SelectNoti, intAHz, intA, sngQData, sngPData, lblHinban.Text, sngPointQ, sngPointP, 1)

        ' The fan curve is crossed with the duct curve for the operating airflow, and the
        ' pressure is recomputed there.
        If mintNoti_On = 1 Then
            mSpline(sngQData, sngPData)
            mPQ_Plot(sngQData, sngPData, sngCalQ, sngCalP)
            sngQ1 = sngCalQ  'm3/h
            intRes = 1
            CalcDuctPipeMulti(intRes, intA, sngQ1, sngP)

            DisplayPQPipeSpline(intRes, strPN, intA, sngQ1, sngP)

            lblQ1.Text = Format(sngQ1, "0.00")
            lblP1.Text = Format(sngP, "0.00")
        Else
            ' Without a notch-button focus the results are cleared. Apply then rejects the form
            ' until a notch is pressed.
            sngQ1 = 0
            sngP = 0
            intRes = 1
            DisplayPQPipeSpline(intRes, strPN, intA, sngQ1, sngP)
            lblQ1.Text = ""
            lblP1.Text = ""
        End If

        Me.Cursor = Cursors.Default
        ' The flag is reset, so later recalculations from ReCalc or a duct-type change show
        ' cleared results.
        mintNoti_On = 0
        cmdApply.Enabled = True
        ' mCalcSw is 1 while a text box change recalculates, so focus stays in that box.
        If mCalcSw = 1 Then Exit Sub

        cmdApply.Focus()

    End Sub

    ''' <summary>
    ''' Recalculates with the current notch after an input change (not while saved data is read).
    ''' </summary>
    Private Sub ReCalc()
        Dim intLH As Short

        ' mintRevSw -1 stops the recalculation.
        If mintRevSw = -1 Then Exit Sub
        intLH = mintLH(mintMode)
        ' With no notch chosen yet (-1), the first button is used.
        If intLH < 0 Then intLH = 0
        ' While mCalcSw is 1, cmdCalc_Click leaves the focus where the user is typing instead of
        ' moving it to Apply.
        mCalcSw = 1
        cmdCalc_Click(cmdNoti(intLH), New System.EventArgs())
        mCalcSw = 0
    End Sub

#End Region

#Region " 適用・キャンセル・給排気"

    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        Dim strMsg As String
        Dim intNo As Short

        ' 使う系統のλ・ζ（室内端末１・２の２次ダクト、１次ダクト）
        For intNo = 0 To 2
            ' Groups 0, 1 and 2 use boxes 0/1, 4/5 and 8/9. Group 1 (terminal 2) is skipped when
            ' only one grille is used.
            If intNo = 1 And mintGrilleCnt < 2 Then Continue For
            If CSngSafty(txtInput(4 * intNo).Text) = 0 Then
                strMsg = "ダクトのλ値が設定されていません。" & vbCrLf & _
                         "ダクト種類を選択しなおしてください。"
                MsgBox(strMsg, MsgBoxStyle.Information, "ダクト計算")
                txtInput(4 * intNo).Focus()
                Exit Sub
            End If
            If CSngSafty(txtInput(4 * intNo + 1).Text) = 0 Then
                strMsg = "ダクトの損失係数ζ が設定されていません。" & vbCrLf & _
                         "ダクト種類を選択しなおしてください。"
                MsgBox(strMsg, MsgBoxStyle.Information, "ダクト計算")
                txtInput(4 * intNo + 1).Focus()
                Exit Sub
            End If
        Next

        ' lblQ1 is cleared by ζ changes and by calculations without a notch press. The user is
        ' sent to the current mode's notch button, if one was chosen.
        If CSngSafty(lblQ1.Text) = 0 Then
            strMsg = "ノッチボタンを押してください。" & vbCrLf & _
                     "　ダクト計算がされていません。"
            MsgBox(strMsg, MsgBoxStyle.Information, "ダクト計算")
            If mintLH(mintMode) >= 0 Then cmdNoti(mintLH(mintMode)).Focus()
            Exit Sub
        End If

        ' With AndAlso, ZetaOK runs, and shows its message, only for hand-entry terminals;
        ' terminal 2 is checked only when two grilles are used.
        If mintZetaHandB1 = 1 AndAlso ZetaOK(txtZeta) = False Then Exit Sub
        If mintZetaHandA1 = 1 AndAlso ZetaOK(txtZetaA1) = False Then Exit Sub
        If mintZetaHandA2 = 1 AndAlso mintGrilleCnt = 2 AndAlso ZetaOK(txtZetaA2) = False Then Exit Sub

        ' When ApplyData returns False, the form stays open with nothing else changed.
        If ApplyData() = False Then
            Exit Sub
        End If

        ' Tag "End" marks the button of the mode whose results were applied.
        cmdQhi(mintMode).Tag = "End"

        ' Dropping to 1 row and back to 2 leaves a fresh, empty data row in flexHinban.
        frmHinban.flexHinban.Rows.Count = 1
        frmHinban.flexHinban.Rows.Count = 2

        ' The product form shows the notch 1-based.
        frmHinban.lblDuctSelectNotch.Text = mintLH(mintMode) + 1
        frmHinban.lblDuctNotchType.Text = cmdNoti(mintLH(mintMode)).Text
        frmHinban.lblQOut.ForeColor = System.Drawing.Color.Blue
        frmHinban.lblQ.ForeColor = System.Drawing.Color.Blue
        frmHinban.lblQIn.ForeColor = System.Drawing.Color.Blue
        Me.Close()
    End Sub

    ''' <summary>
    ''' A typed ζ must lie strictly between 0 and 99.
    ''' </summary>
    Private Function ZetaOK(ByVal txtTarget As System.Windows.Forms.TextBox) As Boolean
        Dim sngZeta As Single

        sngZeta = CSngSafty(txtTarget.Text)
        ' Both bounds are exclusive. Example: 0 and 99 are rejected, while 98.5 passes.
        If sngZeta > 0 And sngZeta < 99 Then Return True
        MsgBox("端末 ζ 値を確認してください。" & vbCrLf & _
               "　0 < 「ζ値」 < 99　の値をセットしてください。", MsgBoxStyle.Information, "ζ 値確認")
        txtTarget.Focus()
        Return False
    End Function

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        ' Cancel clears the notch box on the product form and writes nothing.
        frmHinban.txtNoch.Text = ""
        Me.Close()

    End Sub

    Private Sub cmdRA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRA.Click, cmdSA.Click
        '給排気選択
        Dim Index As Short

        ' cmdRA and cmdSA share this handler, and their names give mode 0 or 1.
        Select Case sender.name
            Case "cmdRA"
                Index = 0
            Case "cmdSA"
                Index = 1
        End Select
        If mintMode = Index Then Exit Sub
        If cmdApply.Enabled Then
            ' With mintApplySw 2 the question is skipped and nothing is applied. Otherwise a Yes
            ' applies the current results first, with mintApplySw set to 1 during that call.
            If mintApplySw = 2 Then
            ElseIf MsgBox("計算結果を適用しますか？" & vbCrLf, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                mintApplySw = 1
                cmdApply_Click(cmdApply, New System.EventArgs())
                mintApplySw = 0
            End If
        End If

        mintMode = Index

        Select Case Index
            Case 0
                cmdQhi(0).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                cmdQhi(1).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
            Case 1
                cmdQhi(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                cmdQhi(1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
        End Select
        ' SelectRASA and mintMode must agree before GetData reloads and recalculates for the new
        ' mode.
        SelectRASA = Index

        GetData()

    End Sub

#End Region

#Region " 入力"

    '***************************************************************************************
    '　機能：ダクト種類（0:室内端末１の２次ダクト 1:室内端末２の２次ダクト 2:１次ダクト）
    '***************************************************************************************
    Private Sub cboSyu_0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSyu_0.SelectedIndexChanged, cboSyu_1.SelectedIndexChanged, cboSyu_2.SelectedIndexChanged
        Dim intNo As Short
        Dim intSyu As Short
        Dim strDuctHin As String
        Dim sngKokei As Single
        Dim sngP1 As Single = 0
        Dim sngM As Single = 0
        Dim ptn As Short = 0
        Dim intData As Short
        Dim strMsg As String

        ' The position is parsed from the combo name: cboSyu_0 and cboSyu_1 are the secondary
        ' ducts of terminals 1 and 2, and cboSyu_2 is the primary duct.
        intNo = CShort(Mid(eventSender.name, Len("cboSyu_") + 1))
        intSyu = eventSender.SelectedIndex
        ' Index -1 (no selection) is ignored.
        If intSyu < 0 Then Exit Sub
        strDuctHin = lstSyurui.Items(intSyu)

        If Me.Tag = "Initialize" Then Exit Sub

        ' The primary duct has the unit's size; the secondary ducts the grille size.
        If intNo = 2 Then
            sngKokei = msngKokei
        Else
            ' The grille size is divided by 1000 here and multiplied by 1000 again for chkDuctHin.
            ' Example: 100 becomes 0.1 for GetDuctMas and 100 again in intData.
            sngKokei = basPqPrint.mintRASizeP / 1000
        End If

        strMsg = ""
        intData = sngKokei * 1000
        ' A rejected type keeps the previously stored index and code, and the λ and ζ boxes are
        ' left unchanged.
        If chkDuctHin(strDuctHin, intData, strMsg) = False Then
            MsgBox(strMsg, MsgBoxStyle.Information, "ﾀﾞｸﾄ種類選択")
            Exit Sub
        End If

        Select Case intNo
            Case 0
                mintSyu_0 = intSyu
                mstrDuctSyu_0 = strDuctHin
            Case 1
                mintSyu_1 = intSyu
                mstrDuctSyu_1 = strDuctHin
            Case 2
                mintSyu_2 = intSyu
                mstrDuctSyu_2 = strDuctHin
        End Select

        'ダクト種類に対するλ、ζを取得
        GetDuctMas(strDuctHin, sngKokei, sngM, sngP1)

        ' A zero from GetDuctMas means the table has no value, so both boxes become editable.
        If sngP1 = 0 Then ptn = 1

        ' λ goes to box 4n and ζ to box 4n+1. Both are read-only when the table supplied a value.
        txtInput(4 * intNo).Text = sngP1
        txtInput(4 * intNo + 1).Text = sngM
        txtInput(4 * intNo).ReadOnly = (ptn = 0)
        txtInput(4 * intNo + 1).ReadOnly = (ptn = 0)

        ' gintNoch 0 means that no notch has been pressed yet, so notch 1 is used; a disabled
        ' button moves the choice up by one.
        If gintNoch = 0 Then gintNoch = 1
        If cmdNoti(gintNoch - 1).Enabled = False Then gintNoch = gintNoch + 1

        cmdCalc_Click(cmdNoti(gintNoch - 1), New System.EventArgs())
        ' When the table supplied values, the focus skips to the length box (4n+2); otherwise it
        ' goes to λ, for typing.
        If ptn = 0 Then
            txtInput(4 * intNo + 2).Focus()
        Else
            txtInput(4 * intNo).Focus()
        End If

    End Sub

    Private Sub chkKikiListPes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKikiListPes.CheckedChanged
        Dim intSyu As Short

        ' When checked, list group 1 is used; otherwise the plan's own group is used. All three
        ' combos share lstSyurui.
        If chkKikiListPes.Checked = True Then
            intSyu = 1
        Else
            intSyu = L_W.PlanGroupNo
        End If
        'ダクト種類をセット
        setDuctSyurui(intSyu, cboSyu_0, lstSyurui)
        setDuctSyurui(intSyu, cboSyu_1, lstSyurui)
        setDuctSyurui(intSyu, cboSyu_2, lstSyurui)
        ' Item 0 is relabeled as the direct-input entry after each reload.
        cboSyu_0.Items.Item(0) = "その他(λ、ζ値を直接入力)"
        cboSyu_1.Items.Item(0) = "その他(λ、ζ値を直接入力)"
        cboSyu_2.Items.Item(0) = "その他(λ、ζ値を直接入力)"
    End Sub

    '***************************************************************************************
    '　機能：室内端末（２） 未使用
    '***************************************************************************************
    Private Sub chkNonUse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNonUse.CheckedChanged

        ' mintGrilleCnt is read by the Apply checks and by UpdateDuctPipeData, which stores an
        ' empty HinbanA2 when it is 1.
        If chkNonUse.Checked Then
            basPqPrint.mintGrilleCnt = 1
        Else
            basPqPrint.mintGrilleCnt = 2
        End If
        SetGrille2(Not chkNonUse.Checked)

        ' While ReadDuctPipeData sets the box, only the state changes.
        If Me.Tag = "ChkNon" Or Me.Tag = "Initialize" Then Exit Sub
        ReCalc()
    End Sub

    'グリル品番
    Private Sub cboGril_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGril_0.Enter
        ' 変更前のグリル品番を退避
        mstrGHinban = cboGril_0.Text
    End Sub

    Private Sub cboGril_0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGril_0.SelectedIndexChanged, cboGril_1.SelectedIndexChanged
        Dim intNo As Short

        ' A non-empty Tag means that setup or loading is in progress.
        If Me.Tag <> "" Then Exit Sub
        ' cboGril_0 becomes terminal 1 and cboGril_1 terminal 2, the same numbers that
        ' chkZetaHandMulti and GetZeta use.
        intNo = CShort(Mid(sender.name, Len("cboGril_") + 1)) + 1
        ' Terminal 1 is skipped when its text still equals the value saved on Enter.
        If intNo = 1 And Trim(cboGril_0.Text) = Trim(mstrGHinban) Then Exit Sub

        chkZetaHandMulti(Trim(sender.Text), intNo)
        If intNo = 1 Then
            mstrGHinban = cboGril_0.Text
            txtZetaA1.Text = GetZeta(Trim(cboGril_0.Text), SelectRASA, 1)
        Else
            txtZetaA2.Text = GetZeta(Trim(cboGril_1.Text), SelectRASA, 2)
        End If
        ReCalc()
    End Sub

    Private Sub txtInput_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInput_0.KeyDown, txtInput_1.KeyDown, txtInput_2.KeyDown, txtInput_3.KeyDown, txtInput_4.KeyDown, txtInput_5.KeyDown, txtInput_6.KeyDown, txtInput_7.KeyDown, txtInput_8.KeyDown, txtInput_9.KeyDown, txtInput_10.KeyDown, txtInput_11.KeyDown, txtInput_12.KeyDown
        Dim Index As Short
        Dim KeyCode As Short = e.KeyCode

        Index = CShort(Mid(Sender.name, Len("txtInput_") + 1))

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                ' Writing the normalised value back raises TextChanged, which recalculates.
                txtInput(Index).Text = CSngSafty(txtInput(Index).Text)

                ' Enter and Down move forward. The last box of a group (3, 7) goes to the next
                ' duct combo, and terminal 2's combo is skipped when it is disabled. Boxes 11 and
                ' 12 jump to the first notch button.
                Select Case Index
                    Case 3
                        If cboSyu_1.Enabled Then
                            cboSyu_1.Focus()
                        Else
                            cboSyu_2.Focus()
                        End If
                    Case 7
                        cboSyu_2.Focus()
                    Case 11, 12
                        cmdNoti(0).Focus()
                    Case Else
                        txtInput(Index + 1).Focus()
                End Select
            Case System.Windows.Forms.Keys.Up

                txtInput(Index).Text = CSngSafty(txtInput(Index).Text)

                ' Up moves back. The first box of each group (0, 4, 8) returns to that group's
                ' duct combo.
                Select Case Index
                    Case 0
                        cboSyu_0.Focus()
                    Case 4
                        cboSyu_1.Focus()
                    Case 8
                        cboSyu_2.Focus()
                    Case 12
                        txtInput(11).Focus()
                    Case Else
                        txtInput(Index - 1).Focus()
                End Select
        End Select

    End Sub

    Private Sub txtZetaA1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZetaA1.KeyDown, txtZetaA2.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                ' Enter and Down move from a terminal's ζ box to its duct combo; Up moves back to
                ' its grille combo.
                If sender Is txtZetaA1 Then
                    cboSyu_0.Focus()
                Else
                    cboSyu_1.Focus()
                End If
            Case System.Windows.Forms.Keys.Up
                If sender Is txtZetaA1 Then
                    cboGril_0.Focus()
                Else
                    cboGril_1.Focus()
                End If
        End Select
    End Sub

    Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress, txtInput_1.KeyPress, txtInput_2.KeyPress, txtInput_3.KeyPress, txtInput_4.KeyPress, txtInput_5.KeyPress, txtInput_6.KeyPress, txtInput_7.KeyPress, txtInput_8.KeyPress, txtInput_9.KeyPress, txtInput_10.KeyPress, txtInput_11.KeyPress, txtZeta.KeyPress, txtZetaA1.KeyPress, txtZetaA2.KeyPress
        '数値入力チェック処理（数字、BackSpace、"." のみ）
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
            Case Else
                ' Only "." passes besides the digits and BackSpace; every other key is blocked.
                If e.KeyChar <> "." Then e.Handled = True
        End Select
    End Sub

    Private Sub txtInput_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.TextChanged, txtInput_1.TextChanged, txtInput_2.TextChanged, txtInput_3.TextChanged, txtInput_4.TextChanged, txtInput_5.TextChanged, txtInput_6.TextChanged, txtInput_7.TextChanged, txtInput_8.TextChanged, txtInput_9.TextChanged, txtInput_10.TextChanged, txtInput_11.TextChanged
        Dim intDat As Short
        Dim strList() As String

        ' Changes made while the form sets up or loads do not recalculate.
        If Me.Tag <> "" Then Exit Sub

        intDat = CShort(Mid(sender.name, Len("txtInput_") + 1))
        ' Duct lengths (2, 6, 10) take at most 4 decimals.
        If intDat = 2 Or intDat = 6 Or intDat = 10 Then
            ' Example: "1.23456" splits into "1" and "23456". The fraction has five digits, so the
            ' message appears and no recalculation happens. "1.2345" passes.
            strList = sender.text.Split(New Char() {"."c})
            If strList.Length > 1 Then
                If strList(1).Length > 4 Then
                    MsgBox("ﾀﾞｸﾄ長さは 小数点以下4桁以内にしてください。", MsgBoxStyle.Information, "ﾀﾞｸﾄ長さ")
                    txtInput(intDat).Focus()
                    Exit Sub
                End If
            End If
        End If

        ReCalc()

    End Sub

    Private Sub txtZeta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZeta.TextChanged, txtZetaA1.TextChanged, txtZetaA2.TextChanged

        ' Changing ζ clears the results, so a notch must be pressed again before Apply.
        If Me.Tag = "" Then
            lblQ1.Text = ""
            lblP1.Text = ""
        End If

    End Sub

    '部屋名（計算表の室内端末の列見出し）
    Private Sub txtRoom_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRoom_0.TextChanged, txtRoom_1.TextChanged
        ' Row 1 of the calculation grid is the header; columns 4 and 5 take the room names of
        ' terminals 1 and 2.
        If sender Is txtRoom_0 Then
            flexDuctCalc.SetData(1, 4, txtRoom_0.Text)
        Else
            flexDuctCalc.SetData(1, 5, txtRoom_1.Text)
        End If
    End Sub

#End Region

#Region " データ記録"

    '***************************************************************************************
    '　機能：複数室ダクトの計算結果を tblDuctPipeMulti に記録する
    '***************************************************************************************
    Private Sub UpdateDuctPipeData(ByRef sngQ As Single, ByRef sngEffect As Single)
        Dim ushRoomID As Short
        Dim ushRoomSubID As Short
        Dim ushKikiType As Short
        Dim intRows As Short
        Dim intK As Short
        Dim ushDC As Short
        Dim ushDcnt As Integer
        Dim intNo As Short

        ushKikiType = 0
        'パイプ、ダクトの部屋ID を取得
        gcmd.CommandText = "SELECT * FROM tblRoom ORDER BY RoomID ASC;"
        gdbRD = gcmd.ExecuteReader
        ushDcnt = 0
        Do While gdbRD.Read
            ushDcnt = gdbRD("RoomID")
        Loop
        gdbRD.Close()
        Select Case gintHinbanSw
            Case 0  ' フロアー展開図より呼び出し
                For intK = 3 To frmMain.flexSelect.Rows.Count - 1
                    ushDC = CIntSafty(frmMain.flexSelect(intK, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                    If ushDC > ushDcnt Then ushDcnt = ushDC
                Next
            Case 1  ' その他負荷リスト呼び出し
                For intK = 1 To frmMain.flexOther.Rows.Count - 1
                    ushDC = CIntSafty(frmMain.flexOther(intK, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                    If ushDC > ushDcnt Then ushDcnt = ushDC
                Next
        End Select

        Select Case gintHinbanSw
            Case 0  ' フロアー展開図よりの呼び出し
                ushRoomID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                ushRoomSubID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                ushKikiType = 0
            Case 1  ' その他負荷リスト画面からの呼び出し
                ushRoomID = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                ' For the other list the sub ID is always 0 here.
                ushRoomSubID = 0
                ushKikiType = 1
        End Select

        ' 機器を追加した時のデータベースの更新
        If ushRoomID = 0 Then
            ushDcnt = ushDcnt + 1
            Select Case gintHinbanSw
                Case 0
                    frmMain.flexSelect.SetData(frmMain.flexSelect.Row, 10, CStr(ushDcnt))
                Case 1
                    frmMain.flexOther.SetData(frmMain.flexOther.Row, 15, CStr(ushDcnt))
            End Select
            ushRoomID = CIntSafty(ushDcnt)
        End If

        ' The ? placeholders are positional: RoomID, RoomIDSub, KikiType.
        gcmd.Parameters.Clear()
        gcmd.Parameters.AddWithValue("?", ushRoomID)
        gcmd.Parameters.AddWithValue("?", ushRoomSubID)
        gcmd.Parameters.AddWithValue("?", ushKikiType)
        ' Deleting and then inserting leaves a fresh row with only the keys, so the UPDATE below
        ' sets every value column again and any column it omits keeps the insert default.
        gcmd.CommandText = "DELETE FROM tblDuctPipeMulti WHERE RoomID=? AND RoomIDSub = ?"
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=?"
        intRows = gcmd.ExecuteNonQuery()
        gcmd.CommandText = "INSERT INTO tblDuctPipeMulti (RoomID,RoomIDSub,KikiType) VALUES (?,?,?)"
        intRows = gcmd.ExecuteNonQuery()

        ' The ? placeholders are positional: the parameters follow the order of the ? marks.
        gcmd.Parameters.Clear()
        gcmd.CommandText = "UPDATE tblDuctPipeMulti SET Hinban =?,"
        gcmd.Parameters.AddWithValue("?", Trim(lblHinban.Text))
        gcmd.CommandText &= " HinbanA1 =?,"
        gcmd.Parameters.AddWithValue("?", Trim(cboGril_0.Text))
        gcmd.CommandText &= " HinbanA2 =?,"
        ' HinbanA2 is stored empty when only one grille is used.
        If mintGrilleCnt = 2 Then
            gcmd.Parameters.AddWithValue("?", Trim(cboGril_1.Text))
        Else
            gcmd.Parameters.AddWithValue("?", "")
        End If
        ' Each position n writes its type text, code, and boxes 4n to 4n+3 (λ, ζ, length,
        ' position).
        For intNo = 0 To 2
            gcmd.CommandText &= " Syu_" & intNo & " =?,"
            Select Case intNo
                Case 0
                    gcmd.Parameters.AddWithValue("?", Trim(cboSyu_0.Text))
                Case 1
                    gcmd.Parameters.AddWithValue("?", Trim(cboSyu_1.Text))
                Case 2
                    gcmd.Parameters.AddWithValue("?", Trim(cboSyu_2.Text))
            End Select
            gcmd.CommandText &= " DuctCode_" & intNo & " =?,"
            Select Case intNo
                Case 0
                    gcmd.Parameters.AddWithValue("?", Trim(mstrDuctSyu_0))
                Case 1
                    gcmd.Parameters.AddWithValue("?", Trim(mstrDuctSyu_1))
                Case 2
                    gcmd.Parameters.AddWithValue("?", Trim(mstrDuctSyu_2))
            End Select
            gcmd.CommandText &= " Mas_" & intNo & " =?,"
            gcmd.Parameters.AddWithValue("?", CSngSafty(txtInput(4 * intNo).Text))
            gcmd.CommandText &= " P1_" & intNo & " =?,"
            gcmd.Parameters.AddWithValue("?", CSngSafty(txtInput(4 * intNo + 1).Text))
            gcmd.CommandText &= " Dlen_" & intNo & " =?,"
            gcmd.Parameters.AddWithValue("?", CSngSafty(txtInput(4 * intNo + 2).Text))
            gcmd.CommandText &= " Dpos_" & intNo & " =?,"
            gcmd.Parameters.AddWithValue("?", CIntSafty(txtInput(4 * intNo + 3).Text))
        Next
        gcmd.CommandText &= " RoomName_0 =?,"
        gcmd.Parameters.AddWithValue("?", Trim(txtRoom_0.Text))
        gcmd.CommandText &= " RoomName_1 =?,"
        gcmd.Parameters.AddWithValue("?", Trim(txtRoom_1.Text))
        ' A terminal without hand entry is written as a literal 0 with no parameter. The parameter
        ' count therefore changes with the flags, while the order still follows the ? marks.
        If mintZetaHandB1 = 1 Then
            gcmd.CommandText &= " zetaB1 =?,"
            gcmd.Parameters.AddWithValue("?", CSngSafty(txtZeta.Text))
        Else
            gcmd.CommandText &= " zetaB1 =0,"
        End If
        If mintZetaHandA1 = 1 Then
            gcmd.CommandText &= " zetaA1 =?,"
            gcmd.Parameters.AddWithValue("?", CSngSafty(txtZetaA1.Text))
        Else
            gcmd.CommandText &= " zetaA1 =0,"
        End If
        If mintZetaHandA2 = 1 Then
            gcmd.CommandText &= " zetaA2 =?,"
            gcmd.Parameters.AddWithValue("?", CSngSafty(txtZetaA2.Text))
        Else
            gcmd.CommandText &= " zetaA2 =0,"
        End If
        gcmd.CommandText &= " LH =?,"
        ' LH stores the notch of the current mode, and GrilleCnt stores 1 or 2.
        gcmd.Parameters.AddWithValue("?", mintLH(mintMode))
        gcmd.CommandText &= " GrilleCnt =?,"
        gcmd.Parameters.AddWithValue("?", mintGrilleCnt)
        ' EffectQ is the last fragment, without a trailing comma.
        gcmd.CommandText &= " EffectQ =?"
        gcmd.Parameters.AddWithValue("?", sngQ)
        gcmd.CommandText &= " WHERE RoomID=? AND RoomIDSub = ? AND KikiType = ?"
        gcmd.Parameters.AddWithValue("?", ushRoomID)
        gcmd.Parameters.AddWithValue("?", ushRoomSubID)
        gcmd.Parameters.AddWithValue("?", ushKikiType)

        intRows = gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()

    End Sub

#End Region

End Class
