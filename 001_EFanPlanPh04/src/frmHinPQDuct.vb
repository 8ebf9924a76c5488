' Edits the duct run attached to one fan and finds where it meets the fan's PQ curve. The user
' picks a duct kind, fills in λ, ζ, length and the other inputs, and presses a notch button; the
' resulting operating point can then be saved. Load sets Tag to "Initialize" so the change
' handlers stay quiet. The first Activated reads master data, clears the tag and calls GetData,
' which loads the saved tblDuctPipe row through ReadDuctPipeData and replays cmdCalc_Click at the
' stored notch. cmdApply_Click validates the inputs and calls ApplyData, which writes the row
' through UpdateDuctPipeData and copies the flows to frmHinban. mintMode (exhaust or supply) and
' the per-mode notch array mintLH, shared by all of these, choose which curve and which set of
' database columns are used.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmHinPQDuct
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------Duct---
    ' PQ線図上で使用するダクト計算の入力項目のcontrol値設定用
    Public Enum InputCode
        mcintMas = 0
        mcintP1 = 1
        mcintDlen = 2
        mcintDpos = 3
        mcintq0 = 4
    End Enum
    Public mstrType As String
    Private mfrmParent As Form
    Public mstrKikiType As String
    Public mintKikiType As Short
    ''' <summary>
    ''' Passed to IsPaipe_All_In and IsTen_In throughout the form to choose which duct is calculated
    ''' (intA, intB) and which database columns are written.
    ''' </summary>
    Public mintKikiFlg_N As Integer
    Private mintSenSw As Short
    Public mstrHinban As String
    Public mstrFDHinban As String
    Private mintSyu As Short
    ''' <summary>
    ''' Also indexes cmdQhi and mintLH, and for type 13 or IsTen_In fans a value of 1 makes reads
    ''' and writes use the "_1" column set.
    ''' </summary>
    Public mintMode As Short            ' 0 = 排気 / 1 = 給気
    ''' <summary>
    ''' One notch index (0 to 9) per mode, used as an index into cmdNoti; ReadDuctPipeData sets -1
    ''' when the saved LH is null, and GetData then clears the results and disables Apply.
    ''' </summary>
    Public mintLH As Short() = New Short(1) {}
    ''' <summary>
    ''' Set to 1 while cmdApply_Click runs nested inside another handler, so it saves without
    ''' closing the form, and to 2 while cmdApply_Click switches modes itself, so cmdQhi_Click skips
    ''' its question.
    ''' </summary>
    Private mintApplySw As Short
    ''' <summary>
    ''' Holds the master Kokei value divided by 1000; the duct-kind handler multiplies it back, so
    ''' 150 is stored as 0.15 and passed to chkDuctHin as 150. Zero means not yet known.
    ''' </summary>
    Private msngKokei As Single

    ''' <summary>
    ''' The code taken from lstSyurui at the selected combo index; it is saved as DuctCode or
    ''' DuctCode_1 and matched against lstSyurui to restore the selection.
    ''' </summary>
    Public mstrDuctSyu As String

    ''' <summary>
    ''' InitilizeControls binds slots 0 to 4 to the designer boxes; the key handlers find the slot
    ''' from the last character of the sender's name.
    ''' </summary>
    Public txtInput() As TextBox = New TextBox(5) {}
    Public cmdQhi() As Button = New Button(2) {}
    ''' <summary>
    ''' Ten notch buttons whose array index is the notch index stored in mintLH and SelectNoti minus
    ''' one.
    ''' </summary>
    Public cmdNoti() As Button = New Button(9) {}
    ''' <summary>
    ''' When 1, cmdCalc_Click solves for the operating point; when 0 it clears lblQ1 and lblP1.
    ''' cmdCalc_Click resets it to 0 each time, so every calculation must be armed again.
    ''' </summary>
    Public mintNoti_On As Short
    ''' <summary>
    ''' -1 while ReadDuctPipeData fills the boxes, 0 when no matching saved row was used, and 1
    ''' after saved values were loaded; GetData arms the calculation only for 1.
    ''' </summary>
    Public mintRevSw As Short

    ''' <summary>
    ''' Set by chkZetaHand; when 1 the hood ζ is typed into txtZeta instead of being shown read-only
    ''' in lblP, and it is saved to zetaB1 or zetaB1_1.
    ''' </summary>
    Public mintZetaHand As Short = 0
    ''' <summary>
    ''' Set to 1 only around the recalculation fired by typing, so cmdCalc_Click leaves focus in the
    ''' box being edited.
    ''' </summary>
    Private mintTestChg As Short = 0
    '---------------------------------------------------------------------------------------
    Public Sub InitilizeControls() 
        ' Binds the designer controls into the arrays that every handler indexes; Load runs this
        ' before anything else, and the arrays are empty until it does.
        txtInput(0) = txtInput_0
        txtInput(1) = txtInput_1
        txtInput(2) = txtInput_2
        txtInput(3) = txtInput_3
        txtInput(4) = txtInput_4
        '-----------------------------------------------------

        cmdQhi(0) = cmdRA
        cmdQhi(1) = cmdSA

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

        '-----------------------------------------------------
        ' ダクト種類データ設定
        '-----------------------------------------------------
        Dim strHinban As String = ""
        Dim sngLen As Single = 0
        Dim sngSyuzen As Single = 0
        Dim sngM As Single = 0
        ' Fills cboSyu with display names and lstSyurui with codes in the same order; the handlers
        ' read lstSyurui at the combo index, so the two lists must stay aligned.
        setDuctSyurui(L_W.PlanGroupNo, cboSyu, lstSyurui)
        ' Item 0 is relabelled as the direct-entry choice for λ and ζ;
        ' chkKikiListPes_CheckedChanged repeats this after it reloads the lists.
        cboSyu.Items.Item(0) = "その他(λ、ζ値を直接入力)"
        txtInput(0).Enabled = True
        txtInput(1).Enabled = True
        ' 数値で一定にする
        txtInput(0).MaxLength = 5
        txtInput(1).MaxLength = 5
        txtInput(2).MaxLength = 7
        txtInput(3).MaxLength = 2
        txtInput(4).MaxLength = 6


        ' フィグリッドの見出し設定
        With flexDuctCalc
            ' Column 2 holds the computed values: rows 0 to 8 belong to the primary duct term (ｲ),
            ' rows 9 to 14 to the outdoor terminal term (ﾛ), and row 15 to their sum Pr. GetData
            ' blanks column 2 when no notch is stored.
            .Rows.Count = 16
            .Cols.Count = 3
            .Rows.Fixed = 0
            .Cols.Fixed = 2
            .SetData(0, 0, "１次ダクト")
            .SetData(0, 1, "(1)風量 Ｑ")
            .SetData(0, 2, "")
            .SetData(1, 1, "(2)基準風量 Ｑｓ")
            .SetData(2, 1, "(3)ダクト径 Ｄ")
            .SetData(3, 1, "(4)基準動圧 Ｐｖ")
            .SetData(4, 1, "(5)ダクト長さ L")
            .SetData(5, 1, "(6)摩擦係数 λ")
            .SetData(6, 1, "(7)曲り部のζB")
            .SetData(7, 1, "(8)曲り部の個数")
            .SetData(8, 0, "          (ｲ)")
            .SetData(8, 1, "=[(6)×(5)/(3)+(7)×(8)]×(4)×[(1)/(2)]^2")
            .SetData(9, 1, "(1)風量 Ｑ")
            .SetData(10, 1, "(2)ダクト径 Ｄ")
            .SetData(11, 1, "(3)基準風量 Ｑｓ")
            .SetData(12, 1, "(4)基準動圧 Ｐｖ")
            .SetData(13, 0, "室外端末")
            .SetData(13, 1, "(5)室外端末 ζ")
            .SetData(14, 0, "          (ﾛ)")
            .SetData(14, 1, "=(5)×(4)×[(1)/(3)]^2")
            .SetData(15, 0, "Pr=(ｲ)+(ﾛ)")
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None

            ' Only the fixed columns 0 and 1 merge, so equal adjacent labels there join while the
            ' value column stays one cell per row.
            .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly

            .Cols.Item(0).AllowMerging = True
            .Cols.Item(1).AllowMerging = True

        End With
        ' txtZeta sits where lblP is, and chkZetaHand shows one or the other.
        With txtZeta
            .Left = lblP.Left
            .Visible = False
            .ImeMode = System.Windows.Forms.ImeMode.Off
        End With
        ' Shown only in eco mode. Checking it loads group 1's list, so for plan group 1 it would
        ' change nothing and is left disabled.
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

    ''' <summary>
    ''' Works out the airflow to store and show, saves it, and copies the results to frmHinban. In
    ''' the shown code it always returns True.
    ''' </summary>
    Private Function ApplyData() As Boolean
        Dim intDaisu As Short
        Dim sngQ As Single
        Dim sngEffect As Single
        Dim chrFan As String
        Dim intHz As Short
        Dim intSw As Short

        ' The saved airflow scales by the unit count in frmHinban; for example, lblQ1 = 120.50
        ' with 2 units gives 241.00.
        intDaisu = CIntSafty(frmHinban.lblDaisu.Text)
        chrFan = GetMainPN(lblHinban.Text)
        intHz = L_W.Hz
        ' Type 13 exhaust applies the fan's effect factor. Pipe-only fans and IsTen_In fans in
        ' supply mode store 0 as the effective airflow, and every other case stores Q × units with
        ' an effect of 1.
        If mintKikiType = 13 Then
            ' 天井ポット排・給気用換気扇
            chrFan = frmHinban.lblHinbanPN.Text
            intSw = 0
            sngEffect = GetEffect(chrFan, intSw)
            If mintMode = 0 Then
                ' Format rounds to two decimals before storing as Single; for example, 100 × 2 ×
                ' 0.853 = 170.6 stays 170.60.
                sngQ = Format(CSngSafty(lblQ1.Text) * intDaisu * sngEffect, "0.00")
            Else
                sngQ = 0
            End If
        ElseIf IsPaipe_All_In(mintKikiFlg_N) = 1 Then 'パイプのみ換気扇
            sngQ = 0
            sngEffect = 1
        ElseIf IsTen_In(mintKikiFlg_N) = 1 And mintMode = 1 Then
            sngQ = 0
            sngEffect = 1
        Else
            sngQ = CSngSafty(lblQ1.Text) * intDaisu
            sngEffect = 1
        End If
        ' The row is written before the labels change, using the sngQ and sngEffect chosen above.
        UpdateDuctPipeData(sngQ, sngEffect)
        '----------------------------------------------------------------------------
        '   機器情報に表示
        '----------------------------------------------------------------------------
        If IsPaipe_All_In(mintKikiFlg_N) = 1 Then
            frmHinban.lblQOut.Text = "0.00"
            frmHinban.lblQ.Text = "0.00"
            frmHinban.lblQIn.Text = Format(CSngSafty(lblQ1.Text) * intDaisu, "0.00")
        Else
            If mintKikiType = 13 Then
                If mintMode = 0 Then
                    frmHinban.lblQOut.Text = Format(CSngSafty(lblQ1.Text) * intDaisu, "0.00")
                    frmHinban.lblQ.Text = Format(sngQ, "0.00")
                Else
                    frmHinban.lblQIn.Text = Format(CSngSafty(lblQ1.Text) * intDaisu, "0.00")
                End If
            ElseIf IsTen_In(mintKikiFlg_N) = 1 And mintMode = 1 Then
                frmHinban.lblQOut.Text = "0.00"
                frmHinban.lblQ.Text = "0.00"
                frmHinban.lblQIn.Text = Format(CSngSafty(lblQ1.Text) * intDaisu, "0.00")
            Else
                frmHinban.lblQOut.Text = Format(CSngSafty(lblQ1.Text) * intDaisu, "0.00")
                frmHinban.lblQ.Text = Format(sngQ, "0.00")
                frmHinban.lblQIn.Text = "0.00"
            End If
        End If
        ' gstrNoch is "H", "M" or "L" only after notch buttons 0 to 2; it is blanked when the
        ' first notch button still carries the "計算開始" caption.
        frmHinban.txtNoch.Text = gstrNoch
        If cmdNoti(0).Text = "計算開始" Then frmHinban.txtNoch.Text = ""

        ' Shows the duct marker and its delete button on frmHinban.
        frmHinban.lblDuct.Visible = True
        frmHinban.cmdDuctDel.Visible = True
        frmHinban.lblDuct.Tag = mintGrilleCnt
        ApplyData = True

    End Function

    Private Sub cboSyu_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSyu.SelectedIndexChanged

        ' Read before the Initialize check, so the combo needs a valid selection even while the
        ' form is loading.
        Dim intSyu As Short = cboSyu.SelectedIndex
        Dim strDuctHin As String
        Dim sngKokei As Single
        Dim sngSyuMas As Single
        Dim sngP1 As Single = 0
        Dim sngM As Single = 0
        Dim ptn As Short = 0
        Dim intData As Short
        Dim strMsg As String

        strDuctHin = lstSyurui.Items(intSyu)
        sngKokei = msngKokei

        ' Setting SelectedIndex or the list while loading would otherwise check the duct and
        ' recalculate too early.
        If Me.Tag = "Initialize" Then Exit Sub

        strMsg = ""
        ' Turns msngKokei back into the master value, for example 0.15 into 150, so chkDuctHin can
        ' compare the duct kind with the fan's size. A rejection shows the message and keeps the
        ' previous kind in mintSyu and mstrDuctSyu.
        intData = sngKokei * 1000
        If chkDuctHin(strDuctHin, intData, strMsg) = False Then
            MsgBox(strMsg, MsgBoxStyle.Information, "ﾀﾞｸﾄ種類選択")
            Exit Sub
        End If

        mintSyu = cboSyu.SelectedIndex
        mstrDuctSyu = lstSyurui.Items(mintSyu)

        'ダクト種類に対するスリーブ径、マスキを取得
        GetDuctMas(strDuctHin, sngKokei, sngM, sngP1)


        ' A λ of 0 marks a kind with no catalog value, such as the direct-entry item 0, so the λ
        ' and ζ boxes become editable.
        If sngP1 = 0 Then ptn = 1

        ' These writes fire txtInput_0_TextChanged, which can recalculate on its own when a notch
        ' is stored.
        txtInput(0).Text = sngP1
        txtInput(1).Text = sngM
        If ptn = 0 Then
            txtInput(0).ReadOnly = True
            txtInput(1).ReadOnly = True
        Else
            txtInput(0).ReadOnly = False
            txtInput(1).ReadOnly = False
        End If

        ' gintNoch is the 1-based notch from the last cmdCalc_Click; 0 becomes 1. If that button
        ' is disabled, the next one is used, stepping forward only once.
        If gintNoch = 0 Then gintNoch = 1
        If cmdNoti(gintNoch - 1).Enabled = False Then gintNoch = gintNoch + 1

        ' Recalculates at that notch so the new λ and ζ take effect at once; a calculation is
        ' armed only if something set mintNoti_On first.
        cmdCalc_Click(cmdNoti(gintNoch - 1), New System.EventArgs())
        ' With catalog values fixed, focus skips to the length box; otherwise the user starts at
        ' λ.
        If ptn = 0 Then
            txtInput(2).Focus()
        Else
            txtInput(0).Focus()
        End If


    End Sub

    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click

        Dim strMsg As String = ""
        Dim sngClm As Single
        Dim intRes As Short
        Dim intChr As Short
        Dim sngZeta As Single
        Dim sngDummy As Single

        strMsg = ""

        ' Checks run in order: λ, ζ, a computed airflow in lblQ1, then the hand ζ range. The first
        ' failure shows a message, focuses the offending control and saves nothing.
        If CSngSafty(txtInput(0).Text) = 0 Then
            strMsg = "ダクトのλ値が設定されていません。" & vbCrLf & _
                     "ダクト種類を選択しなおしてください。"
            MsgBox(strMsg, MsgBoxStyle.Information, "ダクト計算")
            txtInput(0).Focus()
            Exit Sub
        End If

        If CSngSafty(txtInput(1).Text) = 0 Then
            strMsg = "ダクトの損失係数ζ が設定されていません。" & vbCrLf & _
                     "ダクト種類を選択しなおしてください。"
            MsgBox(strMsg, MsgBoxStyle.Information, "ダクト計算")
            txtInput(1).Focus()
            Exit Sub
        End If

        ' lblQ1 is empty or 0 until an armed notch press has solved the curve, and txtZeta edits
        ' clear it, so this forces a fresh calculation.
        If CSngSafty(lblQ1.Text) = 0 Then
            strMsg = "ノッチボタンを押してください。" & vbCrLf & _
                     "　ダクト計算がされていません。"
            MsgBox(strMsg, MsgBoxStyle.Information, "ダクト計算")
            cmdNoti(mintLH(mintMode)).Focus()
            Exit Sub
        End If

        If mintZetaHand = 1 Then
            sngZeta = CSngSafty(txtZeta.Text)
            ' Only values strictly between 0 and 99 pass; 0 or 99 themselves are refused.
            If sngZeta > 0 And sngZeta < 99 Then
            Else
                MsgBox("フード ζ 値を確認してください。" & vbCrLf & _
                       "　0 < 「ζ値」 < 99　の値をセットしてください。", MsgBoxStyle.Information, "ζ 値確認")
                txtZeta.Focus()
                Exit Sub
            End If
        End If

        If ApplyData() = False Then
            Exit Sub
        End If

        ' Tag "End" marks this mode as applied, and the type 13 logic below reads it for the
        ' supply side.
        cmdQhi(mintMode).Tag = "End"

        ' For type 13 with both modes available, both sides are saved before closing. A nested
        ' call (mintApplySw 1) stops here without closing. If supply is not yet applied, the form
        ' switches to supply and stays open.
        If mintKikiType = 13 And cmdQhi(1).Visible = True Then
            If mintApplySw = 1 Then
                Exit Sub
            ElseIf Trim(cmdQhi(1).Tag) = "" Then
                cmdQhi_Click(cmdSA, New System.EventArgs())
                Exit Sub
            ElseIf mintLH(0) <> mintLH(1) Then
                ' Value 2 makes cmdQhi_Click skip its question; the nested apply then runs with 1,
                ' so it saves but does not close or recurse further.
                mintApplySw = 2
                cmdQhi_Click(cmdRA, New System.EventArgs())
                mintLH(0) = mintLH(1)
                mintNoti_On = 1
                cmdCalc_Click(cmdNoti(mintLH(mintMode)), New System.EventArgs())
                mintApplySw = 1
                cmdApply_Click(cmdApply, New System.EventArgs())
                mintApplySw = 0
            End If
        End If


        ' Shrinking to one row and back to two clears the data row of frmHinban.flexHinban.
        frmHinban.flexHinban.Rows.Count = 1
        frmHinban.flexHinban.Rows.Count = 2

        ' Shows the notch as 1-based, so index 0 appears as 1, along with that button's caption.
        frmHinban.lblDuctSelectNotch.Text = mintLH(0) + 1
        frmHinban.lblDuctNotchType.Text = cmdNoti(mintLH(0)).Text
        frmHinban.lblQOut.ForeColor = System.Drawing.Color.Blue
        frmHinban.lblQ.ForeColor = System.Drawing.Color.Blue
        frmHinban.lblQIn.ForeColor = System.Drawing.Color.Blue
        Me.Close()
    End Sub

    Private Sub cmdCalc_0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalc_3.GotFocus, cmdCalc_8.GotFocus, cmdCalc_7.GotFocus, cmdCalc_6.GotFocus, cmdCalc_5.GotFocus, cmdCalc_4.GotFocus, cmdCalc_2.GotFocus, cmdCalc_1.GotFocus, cmdCalc_0.GotFocus, cmdCalc_9.GotFocus
        ' Arms the calculation, so a user's click on a notch button always solves the operating
        ' point; code that calls the click handler sets mintNoti_On itself.
        mintNoti_On = 1
    End Sub

    Public Sub cmdCalc_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdCalc_0.Click, cmdCalc_1.Click, cmdCalc_2.Click, cmdCalc_3.Click, cmdCalc_4.Click, cmdCalc_5.Click, cmdCalc_6.Click, cmdCalc_7.Click, cmdCalc_8.Click, cmdCalc_9.Click

        Dim Index As Short
        Dim intColCnt As Short
        Dim intA As Short
        Dim intB As Short
        Dim intAHz As Short
        Dim sngQ As Single
        Dim sngP As Single
        Dim sngCalQ As Single
        Dim sngCalP As Single

        Dim strHinban As String
        Dim sngAnsZetaB As Single
        Dim sngZeta As Single
        Dim sngQ1 As Single
        Dim sngA1 As Single
        Dim intMas As Short
        Dim sngDlen As Single
        Dim sngDpos As Single
        Dim intRes As Short
        Dim intpt As Short
        Dim ushQNo As Short
        Dim strQ As String
        Dim sngLambda As Single
        Dim strP_Q As String
        Dim strQ_Q As String

        Dim strPN As String

        Dim intY As Short

        Dim sngQData(50) As Single
        Dim sngPData(50) As Single
        Dim sngWork(6) As Single
        Dim sngPointQ As Single
        Dim sngPointP As Single

        Dim sngZeta2 As Single
        Dim intNo As Short

        '-----------------------------------------------------
        ' 計算ボタン設定処理
        '-----------------------------------------------------
        Select Case Sender.name
            ' The button name supplies the notch index. SelectNoti and gintNoch hold it 1-based,
            ' and cmdApply_Click and the duct-kind handler read gintNoch back.
            Case "cmdCalc_0"
                Index = 0
            Case "cmdCalc_1"
                Index = 1
            Case "cmdCalc_2"
                Index = 2
            Case "cmdCalc_3"
                Index = 3
            Case "cmdCalc_4"
                Index = 4
            Case "cmdCalc_5"
                Index = 5
            Case "cmdCalc_6"
                Index = 6
            Case "cmdCalc_7"
                Index = 7
            Case "cmdCalc_8"
                Index = 8
            Case "cmdCalc_9"
                Index = 9
        End Select
        SelectNoti = Index + 1
        gintNoch = SelectNoti

        ' ダクト計算のノッチ選択ボタンの初期化
        For intColCnt = 0 To cboNotch.Items.Count - 1

            ' The loop bound comes from cboNotch, so cboNotch must not hold more items than the
            ' ten buttons; only the chosen button is highlighted.
            If intColCnt = SelectNoti - 1 Then
                cmdNoti(intColCnt).BackColor = System.Drawing.Color.LightSalmon
            Else
                cmdNoti(intColCnt).BackColor = System.Windows.Forms.Control.DefaultBackColor
            End If
        Next

        '-----------------------------------------------------
        '
        sngLambda = CSngSafty(txtInput(0).Text)
        sngZeta = CSngSafty(txtInput(1).Text)
        sngDlen = CSngSafty(txtInput(2).Text)
        ' The count box is read as an integer even though it is held in a Single.
        sngDpos = CIntSafty(txtInput(3).Text)
        sngA1 = CSngSafty(txtInput(4).Text)

        '   計算するダクトを決める
        ' ダクトの計算
        If IsPaipe_All_In(mintKikiFlg_N) = 1 Then
            intA = 1
        Else
            If mintKikiType = 13 Then
                intA = mintMode
            Else
                If IsTen_In(mintKikiFlg_N) = 1 Then '' 端末のみ
                    intA = mintMode
                Else
                    intA = 0
                End If
            End If
        End If
        gintCalcTei = 1

        Select Case Index
            Case 0
                ' Notches 0 to 2 set the H/M/L text copied to frmHinban; notches 1 and 2 also zero
                ' the airflow input, so only notch 0 passes the entered airflow on.
                gstrNoch = "H"
            Case 1
                gstrNoch = "M"
                sngA1 = 0
            Case 2
                gstrNoch = "L"
                sngA1 = 0
        End Select

        ' Pipe-only fans also record the notch in slot 1, because UpdateDuctPipeData saves LH from
        ' mintLH(1) for them.
        mintLH(mintMode) = Index

        If IsPaipe_All_In(mintKikiFlg_N) = 1 Then
            mintLH(intA) = Index
        End If

        intRes = 0

        ' The first pass, with intRes 0, runs the duct calculation from the airflow input.
        CalcDuctPipe(intRes, intA, sngA1, sngP) ' 計算静圧を表示

        '25/04/22
        sngP = CSngSafty(txtInput(1).Text)

        intRes = 0
        strPN = Trim(lblHinban.Text)
        strQ = lblP1.Text
        sngQ = CSngSafty(strQ)

        ' The first pass draws with the value currently shown in lblP1, which is 0 when that label
        ' is empty.
        DisplayPQPipeSpline(intRes, strPN, intA, sngA1, sngQ)

        intAHz = L_W.Hz
        ' Fills sngQData and sngPData (51 slots each) with the curve points for the 1-based notch,
        ' the supply frequency and the chosen duct.
        GetPqPointSpline(SelectNoti, intAHz, intA, sngQData, sngPData, lblHinban.Text, sngPointQ, sngPointP, 1)

        strQ_Q = txtCalQ.Text
        sngQ1 = CSngSafty(strQ_Q)
        ' Armed: the points are spline-fitted and intersected to get Q. Duct pressure is then
        ' computed at that Q with intRes 1, redrawn, and shown to two decimals. Unarmed: a zero
        ' point is drawn and the labels are cleared, which makes cmdApply_Click refuse to save.
        If mintNoti_On = 1 Then
            mSpline(sngQData, sngPData)
            mPQ_Plot(sngQData, sngPData, sngCalQ, sngCalP)
            sngQ1 = sngCalQ  'm3/h
            intRes = 1
            CalcDuctPipe(intRes, intA, sngQ1, sngP)

            intRes = 1
            strPN = Trim(lblHinban.Text)
            DisplayPQPipeSpline(intRes, strPN, intA, sngQ1, sngP) 'mmAq

            lblQ1.Text = Format(sngQ1, "0.00")
            lblP1.Text = Format(sngP, "0.00")
        Else
            sngQ1 = 0 'm3/h
            sngP = 0
            intRes = 1
            strPN = Trim(lblHinban.Text)
            DisplayPQPipeSpline(intRes, strPN, intA, sngQ1, sngP)
            lblQ1.Text = ""
            lblP1.Text = ""
        End If


        Me.Cursor = Cursors.Default
        ' Disarms so the next call needs GotFocus or a caller to arm it; Apply is enabled even
        ' when the labels were cleared, and cmdApply_Click checks lblQ1 itself.
        mintNoti_On = 0
        cmdApply.Enabled = True
        ' During a recalculation fired by typing, focus stays in the edited box.
        If mintTestChg = 1 Then Exit Sub

        cmdApply.Focus()

    End Sub


    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        ' Clears the notch text on frmHinban and closes without writing to the database.
        frmHinban.txtNoch.Text = ""
        Me.Close()

    End Sub


    Private Sub cmdQhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRA.Click, cmdSA.Click
        '給排気選択
        Dim intWk As Short
        Dim Index As Short

        Select Case sender.name
            Case "cmdRA"
                Index = 0
            Case "cmdSA"
                Index = 1

        End Select
        ' Choosing the mode already active does nothing.
        If mintMode = Index Then Exit Sub
        ' When a result is pending, the user may save it first. Value 2 skips the question during
        ' cmdApply_Click's own switch, and value 1 makes the nested apply save without closing.
        If cmdApply.Enabled Then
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
                ' The active mode's button gets the first colour and the other button the second.
                cmdQhi(0).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                cmdQhi(1).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
            Case 1
                cmdQhi(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                cmdQhi(1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)

        End Select
        ' SelectRASA must be set before GetData, which passes it to GetZeta to choose the hood ζ
        ' column.
        SelectRASA = Index

        ' Reloads the saved row and the curve for the new mode.
        GetData()

    End Sub
    Private Sub frmHinPQDuct_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim intFanCmp As Integer
        Dim sngZeta As Single
        Dim sngZetaB As Single
        Dim strZeta() As String = New String(3) {}
        Dim sngAns0 As Single
        Dim sngAns As Single
        Dim intResult As Short
        Dim intNO As Integer
        Dim intDaisu As Integer
        Dim intKikiSw As Integer
        Dim intSendSw As Short

        Dim intX As Short
        Dim ushDC As Short
        Dim intDuctNo As Short
        Dim strDuctCode As String
        Dim strMainPN As String

        '-------------------------------------------------------------
        intDaisu = 0
        intSendSw = 0
        strDuctCode = ""

        ' The Tag set in Load limits this setup to the first activation; it is cleared further
        ' down, so later activations do nothing.
        If Me.Tag = "Initialize" Then

            cmdApply.Enabled = False
            mintZetaHand = 0

            lblKiki.Text = mstrKikiType
            lblHinban.Text = mstrHinban
            strMainPN = GetMainPN(lblHinban.Text)
            lblFDHinban.Text = mstrFDHinban

            cmdQhi(1).Visible = False

            Dim strHinban As String = ""
            strHinban = GetMainPN(mstrHinban)
            'フード設定を取得  2008/10/18    '23/06

            gcmdMst.Parameters.Clear()
            ' Reads Kokei from the first matching master row and divides it by 1000; with no row
            ' it stays 0, and GetData falls back to GetDuctD.
            gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN =?"
            gcmdMst.Parameters.AddWithValue("?", strHinban)
            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
                msngKokei = 0
            Else
                Do While gdbRDMst.Read
                    msngKokei = CIntSafty(gdbRDMst("Kokei").ToString) / 1000
                    Exit Do
                Loop
            End If
            gdbRDMst.Close()
            gcmdMst.Parameters.Clear()

            'ダクト種類を取得
            intKikiSw = GetKikiFlg_N(strHinban)
            ' Takes DuctCode from the first tblKikiFlg row for this flag as the default duct kind.
            gcmdMst.CommandText = "select * from tblKikiFlg WHERE KikiFlg_N=" & intKikiSw & " Order by KikiFlg_N"
            gdbRDMst = gcmdMst.ExecuteReader
            Do While gdbRDMst.Read
                strDuctCode = gdbRDMst("DuctCode").ToString
                Exit Do
            Loop
            gdbRDMst.Close()

            ' 機器フラグよりダクト種類をセット
            If strDuctCode = "" Then
                strDuctCode = ""
                If IsKityou_51(intKikiSw) = 1 Then strDuctCode = "D0"
                If IsKityou_53(intKikiSw) = 1 Then strDuctCode = "D0"
                If IsKityou_52(intKikiSw) = 1 Then strDuctCode = "F0"
                If IsQhi_All(intKikiSw) = 1 Then strDuctCode = "Z9"
                If IsPaipe_All(intKikiSw) = 1 Then strDuctCode = "Z0"
                If IsTyuukan(intKikiSw) = 1 Then strDuctCode = "F0"
            End If

            '**** 機種によって選択するダクトを決める ***
            Select Case mintKikiType
                Case 4 ' 斜流換気扇（丸ダクト）
                    If mintKikiFlg_N = 3 Then
                        cmdQhi(0).Visible = False
                        cmdQhi(1).Visible = True
                        cmdQhi(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                        mintMode = 1
                    End If
                Case 5, 10
                    If IsTen_In(mintKikiFlg_N) = 1 Then
                        cmdQhi(0).Visible = False
                        cmdQhi(1).Visible = True
                        cmdQhi(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                        mintMode = 1
                    End If
                Case 13
                    cmdQhi(1).Visible = True ' 天井ぽっと
            End Select

            If mintSyu = 6 Then
                txtInput(0).Focus()
            Else
                txtInput(2).Focus()
            End If


            ' Mode and airflow are set before GetData, which reads SelectRASA and may replace
            ' txtInput(4) with the saved EffectQ.
            SelectRASA = mintMode
            txtInput(4).Text = frmHinban.lblQ.Text  ' 機器風量
            ' Clearing the Tag here turns the change handlers on, so the SelectedIndex change
            ' below runs the duct-kind handler.
            Me.Tag = ""
            mstrDuctSyu = ""
            GetData()

            'ﾀﾞｸﾄリストに無いものは、標準ダクトに戻す 2006/05/10
            Dim intSyu As Short = 0
            Dim intData As Short
            Dim strLstSel As String = ""

            ' Only when saved values were loaded, the saved code is looked up. If it is not found,
            ' intSyu stays 0: the user is told, and checking chkKikiListPes reloads the standard
            ' list through its handler before mstrDuctSyu is restored.
            If mintRevSw = 1 Then
                If mstrDuctSyu <> "" Then
                    For intX = 0 To cboSyu.Items.Count - 1
                        If lstSyurui.Items(intX) = mstrDuctSyu Then
                            intSyu = intX
                            Exit For
                        End If
                    Next
                End If

                If intSyu = 0 Then
                    MsgBox("客先仕様に無いダクト種類を使用しています。" & vbCrLf & _
                           "「標準リストに戻す」をONにします。", MsgBoxStyle.Information, "ダクト種類")
                    strLstSel = mstrDuctSyu
                    chkKikiListPes.Checked = True

                    mstrDuctSyu = strLstSel
                End If
            End If

            ' With nothing saved, the default code found above is used.
            If mstrDuctSyu = "" Then
                mstrDuctSyu = strDuctCode
            End If

            ' If the code is not in the list, mintSyu keeps its previous value.
            For intX = 0 To cboSyu.Items.Count - 1
                If lstSyurui.Items(intX) = mstrDuctSyu Then
                    mintSyu = intX

                    Exit For
                End If
            Next
            ' Raises the duct-kind handler, which checks the kind against the fan and may
            ' recalculate.
            cboSyu.SelectedIndex = mintSyu
            '23/08/09
            If mintSyu > 0 And txtInput(0).ReadOnly = False Then
                cboSyu_SelectedIndexChanged("cboSyu", New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub frmHinPQDuct_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' The Tag keeps the combo, text and ζ change handlers idle while controls are filled; the
        ' first Activated clears it.
        Me.Tag = "Initialize"

        InitilizeControls()
        ' Starts in exhaust mode; Activated may force supply for supply-only fans.
        mintMode = 0
    End Sub


    Private Sub txtInput_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInput_0.KeyDown, txtInput_1.KeyDown, txtInput_2.KeyDown, txtInput_3.KeyDown, txtInput_4.KeyDown

        Dim Index As Short
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        Select Case Sender.name
            Case "txtInput_0"
                Index = 0
            Case "txtInput_1"
                Index = 1
            Case "txtInput_2"
                Index = 2
            Case "txtInput_3"
                Index = 3
            Case "txtInput_4"
                Index = 4
        End Select
        '------------------------------------------------
        '---- キー制御
        Select Case KeyCode

            ' Enter or Down normalizes the text through CSngSafty, which fires TextChanged and may
            ' recalculate, then moves on. From box 3 it goes to the first notch button.
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down

                txtInput(Index).Text = CSngSafty(txtInput(Index).Text)

                If Index = 3 Then
                    cmdNoti(0).Focus()
                Else
                    txtInput(Index + 1).Focus()
                End If
            Case System.Windows.Forms.Keys.Up

                txtInput(Index).Text = CSngSafty(txtInput(Index).Text)

                ' Up moves back one box, and from the λ box it returns to the duct-kind combo.
                If Index = 0 Then
                    cboSyu.Focus()
                Else
                    txtInput(Index - 1).Focus()
                End If

        End Select

    End Sub

    Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress, txtInput_1.KeyPress, txtInput_2.KeyPress, txtInput_3.KeyPress, txtInput_4.KeyPress, txtZeta.KeyPress
        Dim KeyAscii As Short
        '---------------------------------
        '数値入力チェック処理
        '---------------------------------
        KeyAscii = Asc(e.KeyChar)

        Select Case KeyAscii
            ' Only digits and Backspace pass this check, so a minus sign or a letter is swallowed.
            Case 48 To 57, 8 ' And Numbers, BackSpace
                KeyAscii = KeyAscii
            Case Else
                KeyAscii = 0
        End Select
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' A period is let through after the check, so decimals can be typed.
        If e.KeyChar = "." Then
            e.Handled = False
        End If

    End Sub
    Private Sub txtInput_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.TextChanged, txtInput_1.TextChanged, txtInput_2.TextChanged, txtInput_3.TextChanged, txtInput_4.TextChanged
        Dim strCalMat As String = ""

        ' Ignored while the form is loading (Tag "Initialize").
        If Me.Tag = "" Then
            Dim intDat As Integer

            ' The last character of the control name gives the box number; only the length box,
            ' number 2, checks decimals. For example, "12.34567" has 5 digits after the point and
            ' is refused.
            strCalMat = AnsiRightB(sender.name, 1)
            intDat = CIntSafty(strCalMat)
            If intDat = 2 Then
                Dim strTextData As String
                Dim strList() As String = New String(-1) {}

                strTextData = sender.text
                strList = strTextData.Split(New Char() {"."c})
                If strList.Length > 1 Then
                    If strList(1).Length > 4 Then
                        MsgBox("ﾀﾞｸﾄ長さは 小数点以下4桁以内にしてください。", MsgBoxStyle.Information, "ﾀﾞｸﾄ長さ")
                        txtInput(2).Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' mintRevSw is -1 while ReadDuctPipeData fills the boxes, so loading saved values does
            ' not recalculate once per field. A saved row without a notch (LH -1) waits for a notch
            ' button.
            If mintRevSw <> -1 And mintLH(mintMode) <> -1 Then
                ' mintTestChg keeps focus in the box during the recalculation, and the calculation
                ' runs only if armed by an earlier focus or load.
                mintTestChg = 1
                cmdCalc_Click(cmdNoti(mintLH(mintMode)), New System.EventArgs())
                mintTestChg = 0
            End If
        End If

    End Sub


    Private Sub txtzeta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZeta.TextChanged

        ' A changed hand ζ invalidates the result, and clearing lblQ1 makes cmdApply_Click require
        ' a new notch press.
        If Me.Tag = "" Then
            lblQ1.Text = ""
            lblP1.Text = ""
        End If

    End Sub
    Private Sub ReadDuctPipeData()
        Dim ushRoomID As Short
        Dim ushRoomSubID As Short
        Dim ushKikiType As Short
        Dim ushDC As Short
        Dim intSw As Short
        Dim strMsg As String

        '-----------------------------------------------------
        '　項目： ダクト・配管COMBO に設定していたデータを読込む
        '-----------------------------------------------------
        Dim intKikiFlg As Integer
        Dim strData As String = ""
        Dim intData As Short = 0

        intSw = 0

        ' mintRevSw is set to -1 before any box is written, so the text handlers skip
        ' recalculating until this routine finishes.
        mintNoti_On = 0
        mintRevSw = -1


        'ダクト設定値取得
        Select Case gintHinbanSw
            Case 0  ' フロアー展開図よりの呼び出し
                ushRoomID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                ushRoomSubID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                ushKikiType = 0
            Case 1  ' その他負荷リスト画面からの呼び出し
                ushRoomID = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                ushRoomSubID = 0
                ushKikiType = 1
        End Select

        txtZeta.Text = "" '23/08/23
        txtZeta.Tag = "" '前回値クリア
        gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=" & ushRoomID & " AND RoomIDSub = " & ushRoomSubID
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=" & ushKikiType
        gdbRD = gcmd.ExecuteReader
        ' With no saved row, the length, count and airflow boxes are blanked and the mode is
        ' marked as not applied; mintLH keeps its current value.
        If gdbRD.HasRows = False Then
            txtInput(2).Text = ""
            txtInput(3).Text = ""
            txtInput(4).Text = ""
            lblQ1.Text = ""
            cmdQhi(mintMode).Tag = ""
            mintNoti_On = 0
            mintRevSw = 0
        Else
            ' Only the first matching row is read.
            Do While gdbRD.Read
                On Error Resume Next

                strData = ""
                ' The saved Hinban is compared with lblHinban when Hz_chg is 1 and with
                ' frmHinban's first Hinban label otherwise; on a mismatch the saved values are
                ' dropped.
                If L_W.Hz_chg = 1 Then
                    strData = lblHinban.Text
                Else
                    strData = frmHinban.lblHinban(0).Text
                End If


                If Trim(gdbRD("Hinban").ToString) <> Trim(strData) Then

                    txtInput(2).Text = ""
                    txtInput(3).Text = ""
                    txtInput(4).Text = ""
                    lblQ1.Text = ""
                    cmdQhi(mintMode).Tag = ""
                    mintNoti_On = 0
                    mintRevSw = 0
                    GoTo readend
                End If

                ' In supply mode, type 13 and IsTen_In fans read the "_1" columns; all other cases
                ' read the base columns.
                If (mintKikiType = 13 And mintMode = 1) Or (IsTen_In(mintKikiFlg_N) = 1 And mintMode = 1) Then
                    ' With no supply type saved, this path sets mintRevSw to 0.
                    If Trim(gdbRD("Syu_1").ToString) = "" Then
                        txtInput(2).Text = ""
                        txtInput(3).Text = ""
                        mintRevSw = 0
                        GoTo readend
                    End If
                    mstrDuctSyu = ""
                    On Error Resume Next
                    mstrDuctSyu = gdbRD("DuctCode_1").ToString
                    On Error GoTo 0

                    ' With no stored code, it is derived from the saved kind name through
                    ' GetDuctCodeNon.
                    If mstrDuctSyu = "" Then
                        strMsg = gdbRD("Syu_1").ToString
                        mstrDuctSyu = GetDuctCodeNon(strMsg)
                    End If

                    '********* 25/09/19 対応 *******************************
                    Select Case mstrDuctSyu
                        Case "Y1"
                            mstrDuctSyu = "W0"
                        Case "Y0"
                            mstrDuctSyu = "X2"
                        Case "Y2"
                            mstrDuctSyu = "X3"
                        Case "Y3"
                            mstrDuctSyu = "X4"
                    End Select
                    '*******************************************************

                    cboSyu.Text = gdbRD("Syu_1").ToString
                    txtInput(0).Text = gdbRD("Mas_1")
                    txtInput(1).Text = gdbRD("P1_1")
                    txtInput(2).Text = gdbRD("Dlen_1")
                    txtInput(3).Text = gdbRD("Dpos_1")

                    ' The saved effective airflow goes into both the airflow box and lblQ1, so
                    ' Apply can pass its lblQ1 check without recalculating.
                    txtInput(4).Text = Format(CSngSafty(gdbRD("EffectQ").ToString), "0.00")
                    lblQ1.Text = Format(CSngSafty(gdbRD("EffectQ").ToString), "0.00")

                    ' A null notch becomes -1, which makes GetData stop before calculating.
                    If IsDBNull(gdbRD("LH_1")) = False Then
                        mintLH(mintMode) = CIntSafty(gdbRD("LH_1"))
                    Else
                        mintLH(mintMode) = -1
                    End If
                    '2025/04/23
                    If mintZetaHand = 1 Then
                        txtZeta.Text = CSngSafty(gdbRD("zetaB1_1").ToString)
                        txtZeta.Tag = CSngSafty(gdbRD("zetaB1_1").ToString)
                    End If
                Else
                    mstrDuctSyu = ""
                    On Error Resume Next
                    mstrDuctSyu = gdbRD("DuctCode").ToString
                    On Error GoTo 0
                    If mstrDuctSyu = "" Then
                        strMsg = gdbRD("Syu").ToString
                        mstrDuctSyu = GetDuctCodeNon(strMsg)
                    End If

                    '********* 25/09/19 対応 *******************************
                    Select Case mstrDuctSyu
                        Case "Y1"
                            mstrDuctSyu = "W0"
                        Case "Y0"
                            mstrDuctSyu = "X2"
                        Case "Y2"
                            mstrDuctSyu = "X3"
                        Case "Y3"
                            mstrDuctSyu = "X4"
                    End Select
                    '*******************************************************

                    cboSyu.Text = gdbRD("Syu").ToString
                    txtInput(0).Text = gdbRD("Mas")
                    txtInput(1).Text = gdbRD("P1")
                    txtInput(2).Text = gdbRD("Dlen")
                    txtInput(3).Text = gdbRD("Dpos")
                    txtInput(4).Text = Format(CSngSafty(gdbRD("EffectQ").ToString), "0.00")
                    lblQ1.Text = Format(CSngSafty(gdbRD("EffectQ").ToString), "0.00")
                    If IsDBNull(gdbRD("LH")) = False Then
                        mintLH(mintMode) = CIntSafty(gdbRD("LH").ToString)
                    Else
                        mintLH(mintMode) = -1
                    End If
                    '2025/04/23
                    If mintZetaHand = 1 Then
                        txtZeta.Text = CSngSafty(gdbRD("zetaB1").ToString)
                        txtZeta.Tag = CSngSafty(gdbRD("zetaB1").ToString)
                    End If
                End If

                ' Arms the calculation and marks the values as loaded, so GetData replays the
                ' notch with them.
                mintNoti_On = 1
                mintRevSw = 1

                On Error GoTo 0

                Exit Do
            Loop
        End If
readend:
        ' Every path, including both early jumps, closes the reader here.
        gdbRD.Close()


    End Sub
    ''' <summary>
    ''' Saves the current mode's duct inputs and results into tblDuctPipe for the selected room row.
    ''' It first gives a new machine a room ID, then makes sure a row exists, then writes one
    ''' UPDATE.
    ''' </summary>
    Private Sub UpdateDuctPipeData(ByRef sngQ As Single, ByRef sngEffect As Single)
        Dim ushRoomID As Short
        Dim ushRoomSubID As Short
        Dim ushKikiType As Short
        Dim intRows As Short
        Dim intK As Short
        Dim ushDC As Short
        Dim ushDcnt As Integer

        ushKikiType = 0
        'パイプ、ダクトの部屋ID を取得
        gcmd.CommandText = "SELECT * FROM tblRoom ORDER BY RoomID ASC;"
        gdbRD = gcmd.ExecuteReader
        If gdbRD.HasRows = False Then
            ushDcnt = 0
        Else
            Do While gdbRD.Read
                ushDcnt = gdbRD("RoomID")
            Loop
        End If
        gdbRD.Close()
        Select Case gintHinbanSw
            Case 0  ' フロアー展開図より呼び出し
                ' The largest RoomID already used in the calling grid (floor rows from 3,
                ' other-load rows from 1) is then kept.
                For intK = 3 To frmMain.flexSelect.Rows.Count - 1
                    ushDC = CIntSafty(frmMain.flexSelect(intK, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                    If ushDC < ushDcnt Then
                        ' 一時の部屋ID が見つかったら次の部屋をチェックする
                    Else
                        ushDcnt = ushDC
                    End If
                Next
            Case 1  ' その他負荷リスト呼び出し
                For intK = 1 To frmMain.flexOther.Rows.Count - 1
                    ushDC = CIntSafty(frmMain.flexOther(intK, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                    If ushDC < ushDcnt Then
                        ' 一時の部屋ID が見つかったら次の部屋をチェックする
                    Else
                        ushDcnt = ushDC
                    End If
                Next
        End Select

        'ダクト設定値取得
        Select Case gintHinbanSw

            Case 0  ' フロアー展開図よりの呼び出し
                ushRoomID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                ushRoomSubID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                ushKikiType = 0

            Case 1  ' その他負荷リスト画面からの呼び出し
                ushRoomID = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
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
                    ushRoomSubID = 0

            End Select
            ushRoomID = CIntSafty(ushDcnt)
        End If


        ' Fans with two modes keep their row and insert a bare one only if it is missing, so the
        ' other mode's columns survive. Other fans delete the row and insert a fresh one, dropping
        ' earlier values.
        If mintKikiType = 13 Or IsTen_In(mintKikiFlg_N) = 1 Then ' MODE 切り替え仕様機器
            ' 更新作業
            ' データベースに存在しない場合は更新
            gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=" & ushRoomID & " AND RoomIDSub = " & ushRoomSubID
            gcmd.CommandText = gcmd.CommandText & " AND KikiType=" & ushKikiType
            gdbRD = gcmd.ExecuteReader
            If gdbRD.HasRows = False Then
                intRows = 1
            Else
                intRows = 0
            End If
            gdbRD.Close()

            ' データベースに存在しない場合は更新
            On Error Resume Next  '念のために
            If intRows = 1 Then
                gcmd.CommandText = "INSERT INTO tblDuctPipe (RoomID,RoomIDSub,KikiType) VALUES (" & ushRoomID & "," & ushRoomSubID & "," & ushKikiType & ")"
                intRows = gcmd.ExecuteNonQuery()
            End If
        Else
            gcmd.CommandText = "DELETE FROM tblDuctPipe WHERE RoomID=" & ushRoomID & " AND RoomIDSub = " & ushRoomSubID
            gcmd.CommandText = gcmd.CommandText & " AND KikiType=" & ushKikiType
            intRows = gcmd.ExecuteNonQuery()
            On Error Resume Next  '念のために
            gcmd.CommandText = "INSERT INTO tblDuctPipe (RoomID,RoomIDSub,KikiType) VALUES (" & ushRoomID & "," & ushRoomSubID & "," & ushKikiType & ")"
            intRows = gcmd.ExecuteNonQuery()
        End If

        '----- 丸ダクトの片方のみに対応
        gcmd.Parameters.Clear()
        ' Text values use "?" placeholders, and their values are added in the order the
        ' placeholders appear: Hinban, the optional HinbanB1, the kind name, then the code.
        gcmd.CommandText = "UPDATE tblDuctPipe SET Hinban =?,"
        gcmd.Parameters.AddWithValue("?", Trim(lblHinban.Text))
        If Trim(lblFDHinban.Text) <> "" Then
            gcmd.CommandText &= " HinbanB1 =?,"
            gcmd.Parameters.AddWithValue("?", Trim(lblFDHinban.Text))
        End If
        gcmd.CommandText &= " KikiFlg =" & mintKikiType & ","

        ' データベースを更新
        If (mintKikiType = 13 And mintMode = 1) Or (IsTen_In(mintKikiFlg_N) = 1 And mintMode = 1) Then
            gcmd.CommandText = gcmd.CommandText & " Syu_1 =?,"
            gcmd.Parameters.AddWithValue("?", Trim(cboSyu.Text))
            gcmd.CommandText = gcmd.CommandText & " Mas_1 =" & CSngSafty(txtInput(0).Text) & ","
            gcmd.CommandText = gcmd.CommandText & " P1_1 =" & CSngSafty(txtInput(1).Text) & ","
            gcmd.CommandText = gcmd.CommandText & " Dlen_1 =" & CSngSafty(txtInput(2).Text) & ","
            gcmd.CommandText = gcmd.CommandText & " Dpos_1 =" & CIntSafty(txtInput(3).Text) & ","
            gcmd.CommandText = gcmd.CommandText & " LH_1 =" & mintLH(1) & ","
            gcmd.CommandText = gcmd.CommandText & " Effect_1 =" & sngEffect & ","
            gcmd.CommandText = gcmd.CommandText & " DuctCode_1 =?,"
            gcmd.Parameters.AddWithValue("?", Trim(mstrDuctSyu))
            If mintZetaHand = 1 Then
                gcmd.CommandText = gcmd.CommandText & " zetaB1_1 =" & CSngSafty(txtZeta.Text) & ","
            Else
                gcmd.CommandText = gcmd.CommandText & " zetaB1_1 =0,"
            End If
        Else
            gcmd.CommandText = gcmd.CommandText & " Syu =?,"
            gcmd.Parameters.AddWithValue("?", Trim(cboSyu.Text))
            gcmd.CommandText = gcmd.CommandText & " Mas =" & CSngSafty(txtInput(0).Text) & ","
            gcmd.CommandText = gcmd.CommandText & " P1 =" & CSngSafty(txtInput(1).Text) & ","
            gcmd.CommandText = gcmd.CommandText & " Dlen =" & CSngSafty(txtInput(2).Text) & ","
            gcmd.CommandText = gcmd.CommandText & " Dpos =" & CIntSafty(txtInput(3).Text) & ","
            ' Pipe-only fans save the notch held in slot 1, which cmdCalc_Click also fills for
            ' them.
            If IsPaipe_All_In(mintKikiFlg_N) = 1 Then
                gcmd.CommandText = gcmd.CommandText & " LH =" & mintLH(1) & ","
            Else
                gcmd.CommandText = gcmd.CommandText & " LH =" & mintLH(0) & ","
            End If
            gcmd.CommandText = gcmd.CommandText & " Effect =" & sngEffect & ","
            gcmd.CommandText = gcmd.CommandText & " DuctCode =?,"
            gcmd.Parameters.AddWithValue("?", Trim(mstrDuctSyu))
            If mintZetaHand = 1 Then
                gcmd.CommandText = gcmd.CommandText & " zetaB1 =" & CSngSafty(txtZeta.Text) & ","
            Else
                gcmd.CommandText = gcmd.CommandText & " zetaB1 =0,"
            End If
        End If

        ' EffectQ0 holds the exhaust side and EffectQ1 the supply side, each per unit from lblQ1.
        ' Two-mode fans write only the current side; others write exhaust and zero the supply.
        If IsPaipe_All_In(mintKikiFlg_N) = 1 Then
            gcmd.CommandText = gcmd.CommandText & " EffectQ0 =0,"
            gcmd.CommandText = gcmd.CommandText & " EffectQ1 =" & CSngSafty(lblQ1.Text) & ","
        Else
            If mintKikiType = 13 Then
                If mintMode = 0 Then
                    gcmd.CommandText = gcmd.CommandText & " EffectQ0 =" & CSngSafty(lblQ1.Text) & ","
                Else
                    gcmd.CommandText = gcmd.CommandText & " EffectQ1 =" & CSngSafty(lblQ1.Text) & ","
                End If
            Else
                If IsTen_In(mintKikiFlg_N) = 1 Then ' 端末のみ
                    If mintMode = 0 Then
                        gcmd.CommandText = gcmd.CommandText & " EffectQ0 =" & CSngSafty(lblQ1.Text) & ","
                    Else
                        gcmd.CommandText = gcmd.CommandText & " EffectQ1 =" & CSngSafty(lblQ1.Text) & ","
                    End If
                Else
                    gcmd.CommandText = gcmd.CommandText & " EffectQ0 =" & CSngSafty(lblQ1.Text) & ","
                    gcmd.CommandText = gcmd.CommandText & " EffectQ1 =0,"
                End If
            End If
        End If

        ' EffectQ takes ApplyData's total (units × Q, times the effect for type 13 exhaust),
        ' except for pipe-only fans, which store the per-unit lblQ1. IsTen_In fans in supply mode
        ' leave it unchanged.
        If IsPaipe_All_In(mintKikiFlg_N) = 1 Then

            gcmd.CommandText = gcmd.CommandText & " EffectQ =" & CSngSafty(lblQ1.Text) & ","
        Else
            If IsTen_In(mintKikiFlg_N) = 1 Then ' 端末のみ
                If mintMode = 0 Then
                    gcmd.CommandText = gcmd.CommandText & " EffectQ =" & sngQ & ","
                End If
            Else
                gcmd.CommandText = gcmd.CommandText & " EffectQ =" & sngQ & ","
            End If
        End If

        ' Q0 is always written and is the last assignment, so every clause above ends with a
        ' comma.
        gcmd.CommandText = gcmd.CommandText & " Q0 =" & CSngSafty(lblQ1.Text)


        gcmd.CommandText = gcmd.CommandText & " WHERE RoomID=" & ushRoomID & " AND RoomIDSub = " & ushRoomSubID & " AND KikiType = " & ushKikiType

        intRows = gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()

        On Error GoTo 0


    End Sub
    Public Sub GetData()

        Dim intA As Short
        Dim intB As Short
        Dim sngRes As Single
        Dim strClm As String
        Dim intNum As Short
        Dim strMsg As String
        Dim strPN As String
        Dim strZetaCode As String
        Dim intC As Short
        Dim intRes As Short
        Dim intpt As Short
        Dim sngP As Single
        Dim sngP1 As Single

        Dim strQ As String
        Dim sngQ As Single

        Dim strClear(3) As String

        'フード ζ値の手入力判定
        chkZetaHand(Trim(lblFDHinban.Text))

        ' 画面を出さない再計算（frmMain.CalcPQPipe）は Activated を通らないので、本体口径をここで取る
        If msngKokei = 0 Then msngKokei = GetDuctD(GetMainPN(lblHinban.Text))

        ' Loads the boxes, mintLH and the arming flags for the current mode.
        ReadDuctPipeData() ' 配管ダクトデータ読込

        strPN = lblHinban.Text
        strClm = GetMainPN_D(strPN)
        strMsg = GetMainPN(strPN)
        'プレＰQ設定を取得

        DisplayPrePQ_NonDuct(strMsg, 0)

        ' With the exhaust button disabled, an exhaust selection is turned into supply before the
        ' hood ζ is chosen.
        If cmdRA.Enabled = False And SelectRASA = 0 Then
            SelectRASA = 1
        End If
        ' A typed ζ goes back into txtZeta; a looked-up one is shown in lblP.
        sngP = GetZeta(Trim(lblFDHinban.Text), SelectRASA)
        If mintZetaHand = 1 Then 'ζ値
            txtZeta.Text = sngP
        Else
            lblP.Text = sngP
        End If


        DisplayPQPipeNew(GetMainPN(strPN)) ' 配管表示

        If IsPaipe_All_In(mintKikiFlg_N) = 1 Then
            intB = 1
        Else

            ' intB is chosen by the same rules as intA in cmdCalc_Click, except that type 13 in
            ' supply mode copies the exhaust notch into slot 1, replacing the saved supply notch.
            If mintKikiType = 13 Then
                If mintMode = 0 Then
                    intB = 0
                Else
                    intB = 1
                    mintLH(1) = mintLH(0)
                End If
            Else
                If IsTen_In(mintKikiFlg_N) = 1 Then ' 端末のみ
                    If mintMode = 0 Then
                        intB = 0
                    Else
                        intB = 1
                    End If
                Else
                    intB = 0
                End If
            End If
        End If
        gstrNoch = "H"

        ' An empty or zero airflow box sets gintCalcTei to 0; any other value sets 1.
        If CSngSafty(txtInput(4).Text) = 0 Then
            '22/08/31　追加
            gintCalcTei = 0
        Else
            gintCalcTei = 1
        End If

        ' Draws the duct curve from the airflow box and the pressure in lblP1 before any notch
        ' calculation.
        If Trim(lblHinban.Text) <> "" Then
            strPN = lblHinban.Text
            strPN = GetMainPN(lblHinban.Text)
            intNum = 1
            strMsg = Trim(lblHinban.Text)
            sngRes = CSngSafty(txtInput(4).Text)
            strQ = lblP1.Text
            sngP1 = CSngSafty(strQ)
            DisplayPQPipeSpline(intNum, strMsg, intB, sngRes, sngP1)
        End If

        '23/07/23
        If mintLH(mintMode) = -1 Then
            For intC = 0 To flexDuctCalc.Rows.Count - 1
                flexDuctCalc.SetData(intC, 2, "")
            Next
            cmdApply.Enabled = False 'アプライ不可
            Exit Sub
        Else
            ' Loaded values arm the replay, so the saved notch is solved again; without them the
            ' replay only clears the labels.
            If mintRevSw = 0 Then
                mintNoti_On = 0
            Else
                mintNoti_On = 1
            End If
            cmdCalc_Click(cmdNoti(mintLH(mintMode)), New System.EventArgs())
            cmdApply.Enabled = True 'アプライ可
        End If

    End Sub
    Public Sub chkZetaHand(ByVal strHinban As String)
        Dim intResult As Short

        ' Flags 143400, 130900 and 151000 switch the hood ζ to hand entry; any other flag, or
        ' none, turns it off.
        Select Case GetKikiFlg_N(strHinban)
            Case 143400, 130900 'フードチャン
                mintZetaHand = 1
            Case 151000 'ワールド天井扇バランス型
                mintZetaHand = 1
            Case Else
                mintZetaHand = 0
        End Select
        ' txtZeta is shown in place of lblP while hand entry is on.
        If mintZetaHand = 1 Then
            lblP.Visible = False
            txtZeta.Visible = True
        Else
            lblP.Visible = True
            txtZeta.Visible = False
        End If

    End Sub
    Private Function GetZeta(ByVal strHinban As String, ByVal intSA As Short) As Single
        Dim sngZeta As Single = 0
        Dim intResult As Short = 0
        Dim intChr As Short = 0
        Dim sngZetaB As Single

        ' A non-zero typed value wins; otherwise the hood table is used, even in hand mode.
        If mintZetaHand = 1 Then
            sngZeta = CSngSafty(txtZeta.Text)
            If sngZeta <> 0 Then Return sngZeta
        End If

        gcmdMst.Parameters.Clear()
        ' Only the first row in duct order is used: mode 0 reads zetaEA and any other mode zetaOA.
        ' With no row the result is 0.
        gcmdMst.CommandText = "select * from tbl_hood WHERE Hinban_H=? Order by duct,Hinban_H"
        gcmdMst.Parameters.AddWithValue("?", strHinban)
        gdbRDMst = gcmdMst.ExecuteReader
        Do While gdbRDMst.Read
            If intSA = 0 Then
                sngZeta = gdbRDMst("zetaEA")
            Else
                sngZeta = gdbRDMst("zetaOA")
            End If
            Exit Do
        Loop
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
        Return sngZeta

    End Function

    Private Sub chkKikiListPes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKikiListPes.CheckedChanged
        Dim intSyu As Short = 0
        Dim intData As Short

        ' Checked loads group 1's list and unchecked the plan's own group; item 0 is relabelled
        ' after each reload, as in InitilizeControls.
        If chkKikiListPes.Checked = True Then
            intSyu = 1
        Else
            intSyu = L_W.PlanGroupNo
        End If
        'ダクト種類をセット
        setDuctSyurui(intSyu, cboSyu, lstSyurui)
        cboSyu.Items.Item(0) = "その他(λ、ζ値を直接入力)"
    End Sub
End Class
