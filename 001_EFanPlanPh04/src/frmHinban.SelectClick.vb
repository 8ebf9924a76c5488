' Handles both select buttons of the part-number form. The upper button takes the body, hood and
' switch hinbans from the flexKiki row or from the labels, depending on mintSenSw. It reads
' MstHinS0New, tbl_Hood and MstHinS1New and rebuilds flexHinban with one row per usable notch
' airflow, then selects a row through flexHinban_ClickEvent; when the hood changes or the
' body–hood pair requires it, it sets mintFoodChg to 1 and hands over to cmdHontai_0_Click
' instead. The lower (confirm) button only handles an empty size choice in size mode, and both
' paths end by re-enabling the option controls. All queries share gcmdMst or gcmdMstHinAuto and
' their readers, so each reader is closed before the next query runs.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb

Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared Click handler for cmdSelect_0 and cmdSelect_1. Sender's Name is read late-bound under
    ''' Option Strict Off and decides whether the full lookup runs (upper button) or only the
    ''' confirm-menu handling (lower button).
    ''' </summary>
    Private Sub cmdSelect_0_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect_0.Click, cmdSelect_1.Click
        Dim i As Short
        Dim macSerach_Flg As Short
        Dim macNewQ_Flg As Short
        Dim macHonbaJouken_C As Short
        Dim macKoukan_kahi_H As Short, macKoukan_kahi_HD As Short
        Dim macHinbanSw_D As Short
        Dim macHinbanSwQ As Short, macHinbanSwQ_Kai As Short
        Dim macHinJunbi_C As Short
        Dim macInOut As Short
        Dim macKikiSyu_C As Integer
        Dim macLH_H As Short
        Dim macRecordCount As Short
        Dim macSelRow As Short
        Dim macSWFlg As Short
        Dim macQ As Single, macNeedQ As Single
        Dim macColorName As String, macColorName_B As String
        Dim macHinbanH1 As String = ""
        Dim macMainPN As String
        Dim macHinbanPN_H As String = ""
        Dim macHinbanHD As String = ""
        Dim macSize As String
        Dim macMainPN_H As String = ""
        Dim macHinbanSW_H As String = ""
        Dim macMainPN_D As String
        Dim macDispFlg As Short
        Dim macRow As Short
        Dim macWind As Short
        Dim macRecNo As Short 'パイプ吸 add 2021/2/9
        Dim macKikiSyu As Short
        Dim macLengthFlg_H As Short
        Dim macKoukanFlg_D As Short
        Dim macQ_null As Short
        Dim macFdFlg As Short
        Dim macHoodCtrl_C As Short
        Dim lngQ_Index As Short
        Dim macTanka As Long
        Dim macHinmei As String
        Dim lngQ() As Single, lngQh() As Single, lngQl() As Single
        Dim lngNotch() As Short
        Dim macVBFlg As Short
        Dim macDuct As Short

        ' Give the colour strings and hood flags known starting values. macHinbanSw_D,
        ' macHinbanSwQ and macHinbanSwQ_Kai become 1 only when the master row below changes the
        ' hood, and macInOut is set only in the hood-change branch.
        macColorName = ""
        macColorName_B = ""
        macHinbanSw_D = 0
        macHinbanSwQ = 0
        macHinbanSwQ_Kai = 0
        macInOut = 0

        '上段：0 下段：1　確定メニューなら１
        Select Case Sender.name
            ' Any other sender name leaves macSerach_Flg at its default 0, so it behaves like the
            ' upper button.
            Case "cmdSelect_0"
                macSerach_Flg = 0
            Case "cmdSelect_1"
                macSerach_Flg = 1
        End Select

        If macSerach_Flg = 0 Then
            ' Upper button only: look for any flexKiki row that is still displayed, since rows
            ' hidden by the end-of-production filters have HeightDisplay 0. The scan starts at row
            ' 1 and skips the fixed row 0.
            macDispFlg = 0
            macRow = flexKiki.Row
            If flexKiki.Rows.Count > 1 Then
                For macRow = 1 To flexKiki.Rows.Count - 1
                    If flexKiki.Rows(macRow).HeightDisplay > 0 Then
                        macDispFlg = 1
                        Exit For
                    End If
                Next macRow
            End If

            ' Stop with the information message only when no row was found visible and the current
            ' row is hidden as well. macRow from the scan is discarded and reset to the current
            ' row for this test.
            If macDispFlg = 0 Then
                macRow = flexKiki.Row
                If flexKiki.Rows(macRow).HeightDisplay = 0 Then
                    MsgBox("「生産終了品を除外する」「生産終了予定を除外する」" & vbCrLf & " のチェックによって品番一覧に表示される品番がありません。" & vbCrLf & "チェックをはずしてください。", MsgBoxStyle.Information, "生産終了チェック確認")
                    Exit Sub
                End If
            End If
        End If

        ' Confirm menu in size mode with an empty size cell: the hood label and picture are
        ' cleared. GetItiran_Rev rebuilds the list unless the duct label is showing.
        If mintSenSw = 1 Then '寸法選択の場合
            If macSerach_Flg = 1 Then '確定メニューの場合
                If Trim(Trim(flexKiki(flexKiki.Row, 2))) = "" Then '寸法選択していない場合
                    lblHinban(1).Text = ""
                    leadHinban(1).Bitmap = 0
                    If lblDuct.Visible = True Then
                    Else
                        GetItiran_Rev()
                    End If
                End If
            End If
        End If

        macQ = CSngSafty((lblQ.Text))

        macHinJunbi_C = L_W.Hz

        ' mintFoodChg is cleared here and is set to 1 only immediately before each hand-over to
        ' cmdHontai_0_Click.
        mintFoodChg = 0

        '上段
        If macSerach_Flg = 0 Then
            ' A zero count read from lblDaisu is replaced by 1, so every grid row built below
            ' carries at least one unit in column 6.
            macHonbaJouken_C = CIntSafty(lblDaisu.Text)

            If macHonbaJouken_C = 0 Then
                macHonbaJouken_C = 1 '故障の場合台数が0
            End If

            '寸法選択無の場合
            If mintSenSw = 0 Then
                ' mintSenSw tells which part the current flexKiki row chose. Mode 0 takes the body
                ' from columns 4 and 2, mode 1 takes the hood from column 2, and mode 2 takes the
                ' switch from column 2. Modes 3 and 4 read all three from the labels and use
                ' column 2 later at lblGamen. Any other value leaves the strings that were
                ' initialised to empty as they are.
                macHinbanH1 = Trim(flexKiki(flexKiki.Row, 4))
                macHinbanPN_H = Trim(flexKiki(flexKiki.Row, 2))
                macHinbanHD = Trim(lblHinban(1).Text)
                macMainPN_H = GetMainPN(macHinbanHD)
                macHinbanSW_H = Trim(lblHinban(2).Text)
            Else
                If mintSenSw = 1 Then '寸法選択の場合
                    macHinbanH1 = Trim(lblHinban(0).Text)
                    macHinbanPN_H = Trim(lblHinbanPN.Text)
                    macHinbanHD = Trim(flexKiki(flexKiki.Row, 2))
                    macMainPN_H = GetMainPN(macHinbanHD)
                    macHinbanSW_H = Trim(lblHinban(2).Text)
                ElseIf mintSenSw = 2 Then 'SW選択
                    macHinbanH1 = Trim(lblHinban(0).Text)
                    macHinbanPN_H = Trim(lblHinbanPN.Text)
                    macHinbanHD = Trim(lblHinban(1).Text)
                    macMainPN_H = GetMainPN(macHinbanHD)
                    macHinbanSW_H = Trim(flexKiki(flexKiki.Row, 2))
                ElseIf mintSenSw = 3 Then
                    macHinbanH1 = Trim(lblHinban(0).Text)
                    macHinbanPN_H = Trim(lblHinbanPN.Text)
                    macHinbanHD = Trim(lblHinban(1).Text)
                    macMainPN_H = GetMainPN(macHinbanHD)
                    macHinbanSW_H = Trim(lblHinban(2).Text)
                ElseIf mintSenSw = 4 Then
                    macHinbanH1 = Trim(lblHinban(0).Text)
                    macHinbanPN_H = Trim(lblHinbanPN.Text)
                    macHinbanHD = Trim(lblHinban(1).Text)
                    macMainPN_H = GetMainPN(macHinbanHD)
                    macHinbanSW_H = Trim(lblHinban(2).Text)
                End If
            End If

            ' The body is looked up by its main part number, with single quotes doubled so the
            ' value stays inside the SQL literal. With no row, Kokei is taken as 0 and the hood
            ' stays allowed (macKoukan_kahi_HD 1).
            gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN='" & Replace(macHinbanPN_H, "'", "''") & "'"

            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
                macKoukan_kahi_H = 0
                macKoukan_kahi_HD = 1
            Else
                ' Only the first row is used, because the Exit Do at the end of the loop body
                ' leaves after one pass. A null HDType marks the hood as not allowed
                ' (macKoukan_kahi_HD 0) and clears the hood hinban and its label.
                Do Until gdbRDMst.Read = False
                    macKoukan_kahi_H = CIntSafty(gdbRDMst.Item("Kokei").ToString)
                    If IsDBNull(gdbRDMst.Item("HDType")) = False Then
                        macKoukan_kahi_HD = 1
                    Else
                        macKoukan_kahi_HD = 0
                        macHinbanHD = ""
                        lblHinban(1).Text = ""
                    End If

                    If mintSenSw = 0 Then
                        ' Runs only when the body was picked in mode 0 and differs from the one
                        ' shown in lblHinbanPN; every body-dependent label and button is then
                        ' refreshed from this row. Picking the same body again skips all of it.
                        If lblHinbanPN.Text <> gdbRDMst.Item("MainPN").ToString Then
                            If gdbRDMst.Item("CRType").ToString <> "" Then
                                macColorName = gdbRDMst.Item("CRName").ToString
                                Call GetColorName(gdbRDMst.Item("CRType").ToString, macColorName, macColorName_B)
                                lblColor.Text = macColorName_B
                            Else
                                macColorName = ""
                                lblColor.Text = macColorName_B
                            End If

                            ' The displayed body hinban is MainPN + colour name + LVMainPN. For
                            ' example, with an empty CRType the colour part is empty, so the
                            ' result is MainPN directly followed by LVMainPN.
                            lblHinban(0).Text = gdbRDMst.Item("MainPN").ToString & macColorName & gdbRDMst.Item("LVMainPN").ToString

                            macHinbanH1 = Trim(lblHinban(0).Text)

                            lblHinbanPN.Text = gdbRDMst.Item("MainPN").ToString
                            lblCRType.Text = gdbRDMst.Item("CRType").ToString
                            lblCRName.Text = macColorName
                            lblLVMainPN.Text = gdbRDMst.Item("LVMainPN").ToString

                            '色選択ボタンの表示
                            If gdbRDMst.Item("CRType").ToString <> "" Then
                                ' The colour and louver buttons appear only when the row carries a
                                ' CRType or an LVType.
                                cmdColor.Visible = True
                            Else
                                cmdColor.Visible = False
                            End If

                            If gdbRDMst.Item("LVType").ToString <> "" Then
                                cmdLouver.Visible = True
                            Else
                                cmdLouver.Visible = False
                            End If

                            If IsDBNull(gdbRDMst.Item("SWType")) = False Then
                                If mTarKikiBaseFlg.SwType = 1 Then
                                    macHinbanSW_H = gdbRDMst.Item("SWCHinban").ToString
                                Else
                                    macHinbanSW_H = gdbRDMst.Item("SWHinban").ToString
                                End If
                                lblHinban(2).Text = macHinbanSW_H

                                ' Default switch check: with gintHinbanSw 1, SWFlg 1 or 2 checks
                                ' it; otherwise SWFlg 1 or 3 does. So SWFlg 1 checks it in both
                                ' modes, 0 leaves it clear, and 2 and 3 depend on the mode. A
                                ' value of 1 in lstSW_ONOFF for the selected kind then forces it
                                ' on.
                                chkSw.Checked = False
                                If gintHinbanSw = 1 Then
                                    Select Case KikiBaseFlgNew(0).SWFlg
                                        Case 1, 2
                                            chkSw.Checked = True
                                        Case 0, 3
                                            chkSw.Checked = False
                                    End Select
                                Else
                                    Select Case KikiBaseFlgNew(0).SWFlg
                                        Case 1, 3
                                            chkSw.Checked = True
                                        Case 0, 2
                                            chkSw.Checked = False
                                    End Select
                                End If

                                If CIntSafty(lstSW_ONOFF.Items.Item(cboKikiSyu.SelectedIndex)) = 1 Then
                                    chkSw.Checked = True
                                End If
                            Else
                                ' A body without SWType has no switch hinban, and chkSw is
                                ' checked.
                                macHinbanSW_H = ""
                                lblHinban(2).Text = ""
                                chkSw.Checked = True
                            End If

                            mintKikiFlg = GetKikiType(gdbRDMst.Item("KikiFlg_N").ToString)

                            'insert 2013/06/18
                            If lblHinban(1).Tag <> gdbRDMst.Item("HDType").ToString Then
                                ' lblHinban(1).Tag holds the HDType of the body last loaded, and
                                ' the hood is reloaded only when that value changes. A non-empty
                                ' new HDType sets macHinbanSw_D, which later sends this click into
                                ' the hood-change branch and on to cmdHontai_0_Click.
                                lblHinban(1).Tag = gdbRDMst.Item("HDType").ToString
                                lblHinban(1).Text = gdbRDMst.Item("HDHinban").ToString
                                If lblHinban(1).Tag <> "" Then
                                    macHinbanSw_D = 1
                                End If

                                If Trim(lblHinban(1).Text) = "" Then
                                Else
                                    ' getVBFlg of the new hood sets cboFYVB directly. Results 1
                                    ' and 2 also set macHinbanSwQ or macHinbanSwQ_Kai, which later
                                    ' override the FD option and the VB combo in the hood-change
                                    ' branch.
                                    macVBFlg = getVBFlg(Trim(lblHinban(1).Text))
                                    Select Case macVBFlg
                                        Case 0
                                            cboFYVB.SelectedIndex = 0
                                        Case 1
                                            cboFYVB.SelectedIndex = 1
                                            macHinbanSwQ = 1
                                        Case 2
                                            cboFYVB.SelectedIndex = 2
                                            macHinbanSwQ_Kai = 1
                                    End Select
                                End If
                            End If

                            '機種コンボデフォルト否決選択
                            If lstKikiFlg_N.Items.Item(cboKikiSyu.SelectedIndex) = 99999 Then
                                ' While the kind combo still holds the 99999 placeholder, select
                                ' the entry whose lstKikiFlg_N matches this body. lstKikiFlg_N,
                                ' lstKikiType and the other lists are read with the same index as
                                ' cboKikiSyu, so their orders have to line up.
                                For i = 0 To lstKikiType.Items.Count - 1
                                    If lstKikiFlg_N.Items.Item(i) = gdbRDMst.Item("KikiFlg_N").ToString Then
                                        cboKikiSyu.SelectedIndex = i
                                        Exit For
                                    End If
                                Next i
                            End If

                            ' A value still equal to 99999 means no entry matched. The Qhi button,
                            ' the shape text and the duct controls are then set from the body's
                            ' own KikiFlg_N and mintKikiFlg.
                            If lstKikiFlg_N.Items.Item(cboKikiSyu.SelectedIndex) = 99999 Then
                                '故障の場合対策　機種コンボで最後の方の項目のレベル１名称を本体に設定
                                If IsQhi_Ten(CLngSafty(gdbRDMst.Item("KikiFlg_N").ToString)) = 1 Then
                                    cmdQhiBu.Visible = True
                                Else
                                    cmdQhiBu.Visible = False
                                End If

                                If IsSonota(CLngSafty(gdbRDMst.Item("KikiFlg_N").ToString)) = 1 Then
                                    cboShape.Text = "(未指定)"
                                End If

                                ' For macDuct, 0 hides the duct calculation and 1 shows its
                                ' button. 2 shows the button only when gIni.intEcoMode is 1 and
                                ' gIni.intCustomer is not 1. Kind 4 gives 2; kinds 5, 51, 6, 62,
                                ' 63, 8, 81, 10 and 41 give 1; kind 13 gives 1 only when
                                ' IsKityou_Ten holds. Every other kind gives 0, and so does any
                                ' kind when gintHinbanSw is 1.
                                macDuct = 0
                                Select Case mintKikiFlg
                                    Case 1
                                    Case 4
                                        macDuct = 2
                                    Case 5, 51
                                        macDuct = 1
                                    Case 6, 62, 63
                                        macDuct = 1
                                    Case 8, 81
                                        macDuct = 1
                                    Case 9, 91
                                    Case 10
                                        macDuct = 1
                                    Case 13
                                        If IsKityou_Ten(CLngSafty(gdbRDMst.Item("KikiFlg_N").ToString)) = 1 Then
                                            macDuct = 1
                                        End If
                                    Case 41
                                        macDuct = 1
                                End Select
                                If gintHinbanSw = 1 Then
                                    macDuct = 0 'insert 2011/10/15
                                End If
                                If macDuct = 0 Then
                                    cmdDuctCalc.Visible = False 'insert 2011/07/27
                                    lblDuct.Visible = False 'insert 2011/10/30
                                ElseIf macDuct = 2 Then 'insert 2011/07/26
                                    If gIni.intEcoMode = 1 Then '非エコモード
                                        If gIni.intCustomer = 1 Then
                                            cmdDuctCalc.Visible = False 'insert 2011/07/27
                                            lblDuct.Visible = False 'insert 2011/10/30
                                        Else
                                            cmdDuctCalc.Visible = True 'insert 2011/08/05
                                        End If
                                    Else
                                        cmdDuctCalc.Visible = False 'insert 2011/07/27
                                        lblDuct.Visible = False 'insert 2011/10/30
                                    End If
                                Else
                                    cmdDuctCalc.Visible = True ' insert 2011/07/26
                                End If
                            End If
                        End If
                    End If
                    Exit Do
                Loop
            End If
            gdbRDMst.Close()

            ' In body mode the louver button follows lblLVMainPN even when the refresh above was
            ' skipped. SetLouverDisp runs for kinds where IsSizen_Ten holds.
            If mintSenSw = 0 Then
                If IsSizen_Ten(GetKikiFlg_N(lblHinban_0.Text)) = 1 Then
                    Call SetLouverDisp()
                End If

                If lblLVMainPN.Text <> "" Then
                    cmdLouver.Visible = True
                Else
                    cmdLouver.Visible = False
                End If
            End If

            '機種型
            macHoodCtrl_C = 0

            ' The hood has just changed: work out the hood control type, the FD option and the VB
            ' combo, then let cmdHontai_0_Click redo the selection and return, so the airflow grid
            ' below is not built on this path.
            If macHinbanSw_D = 1 Then
                macHoodCtrl_C = CIntSafty(lstHoodCtrl.Items.Item(cboKikiSyu.SelectedIndex))

                ' For IsKityou_Kabe kinds, the hood control comes from the first
                ' tblHinDisplayList_ND row for the plan group and kind instead of from
                ' lstHoodCtrl; with no row, the list value stays. Rows with mesc 1 are included
                ' only when gIni.intEcoMode is non-zero and the case is not customer 1 with plan
                ' group 1.
                If IsKityou_Kabe(CLngSafty(lstKikiFlg_N.Items.Item(cboKikiSyu.SelectedIndex))) = 1 Then
                    macKikiSyu_C = GetKikiFlg_N(lblHinban(0).Text)

                    If gIni.intEcoMode = 0 Then
                        gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND KikiFlg_N='" & macKikiSyu_C & "' AND mesc<>1 Order by Node,RecNo"
                    Else
                        'insert 2013/06/21
                        If (gIni.intCustomer = 1 And L_W.PlanGroupNo = 1) Then
                            gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND KikiFlg_N='" & macKikiSyu_C & "' AND mesc<>1 Order by Node,RecNo"
                        Else
                            gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND KikiFlg_N='" & macKikiSyu_C & "' Order by Node,RecNo"
                        End If
                    End If

                    gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
                    Do Until gdbRDMstHinAuto.Read = False
                        macHoodCtrl_C = gdbRDMstHinAuto.Item("HoodCtrl").ToString
                        Exit Do
                    Loop

                    gdbRDMstHinAuto.Close()
                End If

                ' The GetInOut result picks the mtargetKikiBaseInout slot: 2 maps to 0, and 3 maps
                ' to 1 unless the hood control is 1. For example, a result of 3 with hood control
                ' 0 reads slot 1; with hood control 1 it reads slot 3.
                macInOut = GetInOut(GetKikiFlg_N(lblHinban(0).Text))
                If macInOut = 2 Then
                    macInOut = 0
                End If

                If macHoodCtrl_C <> 1 Then
                    If macInOut = 3 Then
                        macInOut = 1
                    End If
                End If

                ' FD option: hood control 1 takes QhiFD from mTarKikiBaseFlg, and every other
                ' value takes the FD of the in/out slot. For values other than 0 and 1, a hood
                ' whose VB flag is 1 or 2 forces FD off through optFD_0.
                If macHoodCtrl_C = 0 Then
                    If mtargetKikiBaseInout(macInOut).FD = 0 Then
                        optFD_0.Checked = True
                    Else
                        optFD_1.Checked = True
                    End If
                ElseIf macHoodCtrl_C = 1 Then
                    If mTarKikiBaseFlg.QhiFD = 0 Then
                        optFD_0.Checked = True
                    Else
                        optFD_1.Checked = True
                    End If
                ElseIf macHoodCtrl_C = 2 Then
                    If mtargetKikiBaseInout(macInOut).FD = 0 Then
                        optFD_0.Checked = True
                    Else
                        optFD_1.Checked = True
                    End If
                    If macHinbanSwQ = 1 Then
                        cboFYVB.SelectedIndex = 1
                        optFD_0.Checked = True
                    End If
                    If macHinbanSwQ_Kai = 1 Then
                        cboFYVB.SelectedIndex = 2
                        optFD_0.Checked = True
                    End If
                Else
                    If mtargetKikiBaseInout(macInOut).FD = 0 Then
                        optFD_0.Checked = True
                    Else
                        optFD_1.Checked = True
                    End If
                    If macHinbanSwQ = 1 Then
                        cboFYVB.SelectedIndex = 1
                        optFD_0.Checked = True
                    End If
                    If macHinbanSwQ_Kai = 1 Then
                        cboFYVB.SelectedIndex = 2
                        optFD_0.Checked = True
                    End If
                End If

                ' VB combo: controls 0 and 2 use the slot's VB, control 1 uses QhiVB, and any
                ' other control falls back to index 0. A VB value outside 0–2 leaves the combo as
                ' it was.
                If macHoodCtrl_C = 0 Then
                    Select Case mtargetKikiBaseInout(macInOut).VB
                        Case 0
                            cboFYVB.SelectedIndex = 0
                        Case 1
                            cboFYVB.SelectedIndex = 1
                        Case 2
                            cboFYVB.SelectedIndex = 2
                    End Select
                ElseIf macHoodCtrl_C = 1 Then
                    Select Case mTarKikiBaseFlg.QhiVB
                        Case 0
                            cboFYVB.SelectedIndex = 0
                        Case 1
                            cboFYVB.SelectedIndex = 1
                        Case 2
                            cboFYVB.SelectedIndex = 2
                    End Select
                ElseIf macHoodCtrl_C = 2 Then
                    Select Case mtargetKikiBaseInout(macInOut).VB
                        Case 0
                            cboFYVB.SelectedIndex = 0
                        Case 1
                            cboFYVB.SelectedIndex = 1
                        Case 2
                            cboFYVB.SelectedIndex = 2
                    End Select
                Else
                    cboFYVB.SelectedIndex = 0
                End If

                ' The hood's own VB flags are applied last, so they win over every base setting
                ' chosen above.
                If macHinbanSwQ = 1 Then
                    cboFYVB.SelectedIndex = 1
                End If
                If macHinbanSwQ_Kai = 1 Then
                    cboFYVB.SelectedIndex = 2
                End If

                ' The hood combo list is built for the final control type. With control 1 and an
                ' IsKityou_Kabe_New body, the shape combo moves to the first entry from index 1
                ' whose lstShapeCode is 4.
                Call SetHoodComboList(macHoodCtrl_C)

                If macHoodCtrl_C = 1 Then
                    If IsKityou_Kabe_New(GetKikiFlg_N(lblHinban(0).Text)) = 1 Then
                        For i = 1 To lstShapeCode.Items.Count - 1
                            If CIntSafty(lstShapeCode.Items.Item(i)) = 4 Then
                                cboShape.SelectedIndex = i
                                Exit For
                            End If
                        Next i
                    End If
                End If

                ' Hand over to the body button handler with cmdHontai_1 as sender and leave. The
                ' control-enabling block at the end of this routine is not reached on this path.
                mintFoodChg = 1
                Call cmdHontai_0_Click(cmdHontai_1, New EventArgs())
                Exit Sub
            End If

            ' No hood change: the hood control comes straight from lstHoodCtrl, and the same shape
            ' default applies.
            macHoodCtrl_C = CIntSafty(lstHoodCtrl.Items.Item(cboKikiSyu.SelectedIndex))

            If macHoodCtrl_C = 1 Then
                If IsKityou_Kabe_New(GetKikiFlg_N(lblHinban(0).Text)) = 1 Then
                    For i = 1 To lstShapeCode.Items.Count - 1
                        If CIntSafty(lstShapeCode.Items.Item(i)) = 4 Then
                            cboShape.SelectedIndex = i
                            Exit For
                        End If
                    Next i
                End If
            End If

            ' Reads the duct value of the hood from tbl_Hood. Every row is read, so the last one
            ' wins, and no row gives 0. The value is compared with Kokei (macKoukan_kahi_H) below.
            gcmdMst.CommandText = "select * from tbl_Hood WHERE Hinban_H='" & Replace(macHinbanHD, "'", "''") & "'"

            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
                macLH_H = 0
            Else
                Do Until gdbRDMst.Read = False
                    macLH_H = CShort(gdbRDMst.Item("duct"))
                Loop
            End If
            gdbRDMst.Close()

            macLengthFlg_H = 0
            macKoukanFlg_D = 0

            ' MstHinS1New is first queried by the derived MainPN alone. No row sets
            ' macKoukanFlg_D; otherwise Length_flg of the first row (a null keeps 0) decides
            ' whether the hood joins the second query. Kinds 9 and 91 without a row are treated as
            ' Length_flg 1.
            macMainPN_D = GetMainPN_D(macHinbanPN_H)

            gcmdMst.CommandText = "select * from MstHinS1New WHERE MainPN ='" & Replace(macMainPN_D, "'", "''") & "'"

            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
                macKoukanFlg_D = 1
            Else
                Do Until gdbRDMst.Read = False
                    If IsDBNull(gdbRDMst.Item("Length_flg")) = False Then
                        macLengthFlg_H = CShort(gdbRDMst.Item("Length_flg"))
                    End If
                    Exit Do
                Loop
            End If
            gdbRDMst.Close()

            If mintKikiFlg = 9 Or mintKikiFlg = 91 Then ' 下吹35
                If macKoukanFlg_D = 1 Then
                    macLengthFlg_H = 1
                End If
            End If

            ' Second query: the hood's main PN is added to the filter only when Length_flg is 0
            ' and a hood is set. With Length_flg 1, rows match whatever their hood.
            gcmdMst.CommandText = "select * from MstHinS1New WHERE MainPN = '" & Replace(macMainPN_D, "'", "''") & "'"

            If macLengthFlg_H = 0 And macHinbanHD <> "" Then
                gcmdMst.CommandText = gcmdMst.CommandText & " AND MainPN_HD='" & Replace(macMainPN_H, "'", "''") & "'"
            End If

            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
                ' No matching airflow row: macNewQ_Flg 3 later leads to the new choice being
                ' written into the current grid row. A value of 1 hands over to cmdHontai_0_Click
                ' when a hood is set. A hood that is not allowed is cleared here.
                If macKoukan_kahi_HD = 0 Then
                    macNewQ_Flg = 3
                    macHinbanHD = ""
                Else
                    If macLengthFlg_H = 0 And macKoukanFlg_D = 1 Then '換気扇フードが存在し換気扇フードのデータが一件も無い場合（チャランポへの値代入無し）
                        macNewQ_Flg = 3 'insert 2018/08/22
                        MsgBox("該当の品番の風量データがありません。" & vbCrLf & "（本体-ﾌｰﾄﾞ組合せ）", MsgBoxStyle.Exclamation, "風量取得")
                    Else

                        ' For kinds 9 and 91, or when gintHinbanSw is 1, differing Kokei and duct
                        ' values give 1 unless duct is 0; equal values or duct 0 give 3. For
                        ' example, Kokei 100 with duct 150 gives 1, and Kokei 100 with duct 0
                        ' gives 3.
                        If mintKikiFlg = 9 Or mintKikiFlg = 91 Then ' 下吹35
                            If macKoukan_kahi_H <> macLH_H Then
                                If macLH_H = 0 Then
                                    macNewQ_Flg = 3
                                Else
                                    macNewQ_Flg = 1
                                End If
                            Else
                                macNewQ_Flg = 3
                            End If
                        Else
                            If gintHinbanSw = 1 Then
                                If macKoukan_kahi_H <> macLH_H Then
                                    If macLH_H = 0 Then
                                        macNewQ_Flg = 3
                                    Else
                                        macNewQ_Flg = 1
                                    End If
                                Else
                                    macNewQ_Flg = 3
                                End If
                            Else
                                ' Other kinds default to 1. The exception is size mode with
                                ' Length_flg 0, where the user is told to pick another hood and
                                ' the routine stops.
                                macNewQ_Flg = 1

                                If mintSenSw = 1 Then
                                    If macLengthFlg_H = 0 Then
                                        macNewQ_Flg = 3
                                        MsgBox("該当の品番の風量データがありません。" & vbCrLf & "　（本体-ﾌｰﾄﾞ組合せ）" & vbCrLf & "フード品番を選択しなおしてください。", MsgBoxStyle.Exclamation, "ﾌｰﾄﾞ変更")
                                        gdbRDMst.Close()
                                        Exit Sub
                                    End If
                                End If
                            End If

                        End If
                    End If
                End If

                ' With flag 1 and a hood, the reader is closed and cmdHontai_0_Click takes over.
                ' With flag 1 and no hood, processing falls through and builds the grid.
                If macNewQ_Flg = 1 Then
                    gdbRDMst.Close()
                    If macHinbanHD <> "" Then
                        gdbRDMst.Close()
                        mintFoodChg = 1 'insert 2011/04/12
                        Call cmdHontai_0_Click(cmdHontai_1, New EventArgs()) 'insert 2011/04/12
                        Exit Sub
                    End If
                End If
            Else
                ' Matching rows exist: hand over when Kokei and duct differ and the relevant
                ' values are non-zero. With a hood and Length_flg 1, both must be non-zero;
                ' without a hood (hood allowed), only Kokei must be. For example, Kokei 100 with
                ' duct 150 hands over, while Kokei 100 with duct 0 and a hood set does not.
                If macLengthFlg_H = 1 And macHinbanHD <> "" Then
                    If macKoukan_kahi_H <> macLH_H Then
                        If macKoukan_kahi_H = 0 Or macLH_H = 0 Then
                        Else
                            gdbRDMst.Close()
                            mintFoodChg = 1 'insert 2011/04/12
                            Call cmdHontai_0_Click(cmdHontai_1, New EventArgs()) 'insert 2011/04/12
                            Exit Sub
                        End If

                    End If
                End If

                If macLengthFlg_H = 1 And macHinbanHD = "" And macKoukan_kahi_HD = 1 Then
                    If macKoukan_kahi_H <> macLH_H Then
                        If macKoukan_kahi_H = 0 Then
                        Else
                            gdbRDMst.Close()
                            mintFoodChg = 1 'insert 2011/04/12
                            Call cmdHontai_0_Click(cmdHontai_1, New EventArgs()) 'insert 2011/04/12
                            Exit Sub
                        End If

                    End If
                End If

                If macLengthFlg_H = 0 And macHinbanHD = "" And macKoukan_kahi_HD = 1 Then
                    If macKoukan_kahi_H <> macLH_H Then
                        If macKoukan_kahi_H = 0 Then
                        Else
                            gdbRDMst.Close()
                            mintFoodChg = 1 'insert 2011/04/12
                            Call cmdHontai_0_Click(cmdHontai_1, New EventArgs())
                            Exit Sub
                        End If

                    End If
                End If

                ' Reaching this point keeps the flag at 0, which at lblGamen selects the row found
                ' by the required-airflow search.
                macNewQ_Flg = 0
            End If

            gdbRDMst.Close()
            ' macNeedQ is the airflow the row search must reach. For kinds 9 and 91 it is 0, so
            ' the first row whose column 2 is not null and whose effective airflow is at least 0
            ' is taken.
            macNeedQ = CSngSafty((lblNeedQ.Text))

            If mintKikiFlg = 9 Or mintKikiFlg = 91 Then 'insert 2018/07/05 保守での管理台帳Q　下吹35の連単単お風量の全てのフードチェック
                macNeedQ = 0
            End If

            Select Case cboSw.Text
                Case "有"
                    macSWFlg = 1
                Case "無"
                    macSWFlg = 0
                Case Else
                    macSWFlg = 1
            End Select

            ' gintPictSw stays 1 while the grid is rebuilt and is set back to 0 at the end of the
            ' routine.
            gintPictSw = 1

            ' When the body and hood equal the hinbans already in txtHinban_0 and txtHinban_1,
            ' flexHinban is not rebuilt. The jump also skips the row search, so macSelRow and
            ' macRecNo keep their initial values: row 0 is selected, and flexHinban_ClickEvent,
            ' which ignores row 0, leaves the duct airflow and the chosen switch as they are.
            If lblDuct.Visible = True Then 'Qデータが消えてしまう対応 add 2021/2/9
                If macHinbanPN_H = txtHinban_0.Text Then
                    If macHinbanHD = txtHinban_1.Text Then
                        If mintSenSw = 2 Then
                            lblHinban(2).Text = macHinbanSW_H
                        End If
                        GoTo lblGamen
                    End If
                End If
            End If


            ' Shrinking to 1 row and growing back to 2 drops all old data rows and leaves an empty
            ' row 1. Each master record then adds a row and fills the previous one, so one record
            ' gives row 1 filled and row 2 empty; the trailing empty row is removed later.
            flexHinban.Rows.Count = 1
            flexHinban.Rows.Count = 2
            macRecordCount = 0

            ' gintHinbanSw 0 limits the body to rows with Flg_Jouji 1, while 1 takes every row
            ' with that MainPN.
            Select Case gintHinbanSw
                Case 0
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN = '" & Replace(macHinbanPN_H, "'", "''") & "' AND Flg_Jouji=1 order by MainPN"
                Case 1
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN = '" & Replace(macHinbanPN_H, "'", "''") & "' order by MainPN"
            End Select

            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
            Else
                Do Until gdbRDMst.Read = False
                    flexHinban.Rows.Count = flexHinban.Rows.Count + 1
                    macRecordCount = macRecordCount + 1

                    ' Columns written for each body record: 5 body hinban, 6 unit count, 24
                    ' KikiFlg_N, 9 HDNum, 11 switch hinban, 12 SWNum and 18 kind type. Columns 4
                    ' and 13 take the macHinmei and macTanka values that SetHinmeiTanka fills.
                    flexHinban(macRecordCount, 5) = macHinbanH1
                    flexHinban(macRecordCount, 6) = macHonbaJouken_C
                    flexHinban(macRecordCount, 24) = gdbRDMst.Item("KikiFlg_N")
                    flexHinban(macRecordCount, 9) = CIntSafty(gdbRDMst.Item("HDNum").ToString)
                    flexHinban(macRecordCount, 11) = macHinbanSW_H
                    flexHinban(macRecordCount, 12) = CIntSafty(gdbRDMst.Item("SWNum").ToString)

                    macKikiSyu_C = CInt(gdbRDMst.Item("KikiFlg_N"))
                    ' macRecNo records whether the body has an HDType. A value of 0 later forces
                    ' row 1 and the direct-selection path at lblGamen.
                    If IsDBNull(gdbRDMst.Item("HDType")) = False Then
                        macRecNo = 1 'パイプ吸 add 2021/2/9
                    Else
                        macRecNo = 0 'パイプ吸 add 2021/2/9
                    End If
                    If gdbRDMst.Item("wind").ToString = "SA" Then
                        macWind = 1
                    ElseIf gdbRDMst.Item("wind").ToString = "EA" Then
                        macWind = 0
                    End If

                    macKikiSyu = GetKikiType(macKikiSyu_C)
                    ' mintKikiFlg is overwritten with each record's kind type, so the last record
                    ' decides the later kind 1/23 check.
                    mintKikiFlg = macKikiSyu
                    flexHinban(macRecordCount, 18) = macKikiSyu

                    macHinmei = ""

                    Call SetHinmeiTanka(macHinbanH1, macTanka, macHinmei)
                    flexHinban(macRecordCount, 4) = macHinmei
                    flexHinban(macRecordCount, 13) = macTanka
                Loop
            End If

            gdbRDMst.Close()

            ReDim lngQ(15)
            ReDim lngQh(15)
            ReDim lngQl(15)

            macQ_null = 0
            macFdFlg = 0

            ' lngQ, lngQh, lngQl and lngNotch are read by notch index 0–9 in the loop below.
            ' Get_Q_HinS1New receives them together with macFdFlg for the current body and hood.
            ReDim lngNotch(15)

            '新規Q検索
            Get_Q_HinS1New(macHinbanPN_H, macHinbanHD, lngQ, lngQh, lngQl, lngNotch, macFdFlg) 'FdFlg add 2020/04/27

            ' Each notch with a non-zero high value and lngNotch 1 becomes a grid row. The first
            ' one fills the row of the last body record; later ones append a copy of the previous
            ' row and overwrite the airflow columns. For example, notches 2 and 5 with one record:
            ' notch 2 fills row 1, notch 5 copies row 1 into row 2, and an empty row 3 remains.
            For lngQ_Index = 0 To 9
                If lngQh(lngQ_Index) <> 0 And lngNotch(lngQ_Index) = 1 Then
                    If macQ_null > 0 Then
                        flexHinban.Rows.Count = flexHinban.Rows.Count + 1
                        macRecordCount = macRecordCount + 1
                        For i = 0 To flexHinban.Cols.Count - 1
                            flexHinban(macRecordCount, i) = flexHinban(macRecordCount - 1, i)
                        Next i
                    End If

                    ' Column 0 gets the notch label from frmMain.cboNotch at the same index, but
                    ' only when macFdFlg is positive.
                    If macFdFlg > 0 Then
                        flexHinban(macRecordCount, 0) = frmMain.cboNotch.Items(lngQ_Index)
                    End If

                    flexHinban(macRecordCount, 1) = lngQ(lngQ_Index)
                    ' Column 2 takes the high value when both total and low are non-zero.
                    ' Otherwise it takes the low value if frmMain.optRASA_0 is checked, else the
                    ' total. For example, Q 300 with Ql 0 and optRASA_0 unchecked puts 300 in
                    ' column 2.
                    If lngQ(lngQ_Index) <> 0 And lngQl(lngQ_Index) <> 0 Then
                        flexHinban(macRecordCount, 2) = lngQh(lngQ_Index)
                    Else
                        If frmMain.optRASA_0.Checked = True Then
                            flexHinban(macRecordCount, 2) = lngQl(lngQ_Index)
                        Else
                            flexHinban(macRecordCount, 2) = lngQ(lngQ_Index)
                        End If
                    End If
                    flexHinban(macRecordCount, 3) = lngQl(lngQ_Index)
                    flexHinban(macRecordCount, 19) = macFdFlg '2020/04/25
                    ' Column 20 stores the 1-based notch number, so index 4 is stored as 5.
                    flexHinban(macRecordCount, 20) = lngQ_Index + 1 '2020/05/07
                    macQ_null += 1

                End If
            Next lngQ_Index


            ' Every data row gets the hood hinban in column 8 when one is set. In switch mode (2)
            ' the chosen switch is copied into all rows; in other modes each row's own column 11
            ' is read back and written again unchanged.
            For i = 1 To flexHinban.Rows.Count - 1
                If Trim(macHinbanHD) <> "" Then
                    flexHinban(i, 8) = macHinbanHD
                End If

                If mintSenSw = 2 Then
                Else
                    macHinbanSW_H = flexHinban(i, 11)
                End If

                If Trim(macHinbanSW_H) <> "" Then
                    flexHinban(i, 11) = macHinbanSW_H
                End If
            Next i

            ' Pick the first row whose effective airflow reaches macNeedQ; for example, a need of
            ' 300 with rows at 250 and 320 selects row 2. Row 1 is used instead when there is no
            ' match, when the match is the last row, or when the body has no HDType (macRecNo 0).
            macSelRow = -1

            For i = 1 To flexHinban.Rows.Count - 1
                If IsDBNull(flexHinban(i, 2)) = True Then
                Else
                    If macNeedQ <= CSngSafty(flexHinban(i, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ)) Then
                        macSelRow = i
                        Exit For
                    End If
                End If
            Next i

            If macSelRow = -1 Then
                macSelRow = 1
            End If

            If macSelRow >= flexHinban.Rows.Count - 1 Then
                macSelRow = 1
            End If

            If macRecNo = 0 Then
                macSelRow = 1
            End If

            ' Null airflow cells in columns 1–3 become 0, so these columns always hold numbers.
            For i = 1 To flexHinban.Rows.Count - 1
                If IsDBNull(flexHinban(i, 1)) = True Then
                    flexHinban(i, 1) = 0
                End If
                If IsDBNull(flexHinban(i, 2)) = True Then
                    flexHinban(i, 2) = 0
                End If
                If IsDBNull(flexHinban(i, 3)) = True Then
                    flexHinban(i, 3) = 0
                End If
            Next i

' Both the rebuilt grid and the unchanged-hinban jump continue here. Modes 3 and 4 recompose the
' body hinban from a louver or colour choice; every other mode chooses and applies a grid row.
lblGamen:

            If mintSenSw = 3 Then
                ' Louver choice: column 2 of flexKiki is used directly as LVMainPN for IsSizen_Ten
                ' kinds. Otherwise MstHinS4 maps it to an LVMainPN, and the body becomes the main
                ' PN plus that suffix, with the last matching row winning.
                macHinbanH1 = Trim(lblHinban(0).Text)
                macHinbanHD = Trim(lblHinban(1).Text)
                macMainPN = Trim(lblHinbanPN.Text)
                macSize = flexKiki(flexKiki.Row, 2)

                If IsSizen_Ten(GetKikiFlg_N(macHinbanH1)) = 1 Then
                    lblLVMainPN.Text = macSize
                    Call SetLouverDisp()
                Else
                    gcmdMst.CommandText = "select * from MstHinS4 WHERE LVHinban='" & Replace(macSize, "'", "''") & "'"

                    gdbRDMst = gcmdMst.ExecuteReader
                    If gdbRDMst.HasRows = False Then
                    Else
                        Do Until gdbRDMst.Read = False
                            macHinbanH1 = macMainPN & gdbRDMst.Item("LVMainPN").ToString
                            lblLVMainPN.Text = gdbRDMst.Item("LVMainPN").ToString
                        Loop
                    End If
                    gdbRDMst.Close()
                End If


                lblHinban(0).Text = macHinbanH1

                ' Rows that have a body hinban get the new one in column 5 and the louver PN in
                ' column 23. When more than one data row exists and the last one has no body, that
                ' row is dropped.
                For i = 1 To flexHinban.Rows.Count - 1
                    If Trim(flexHinban(i, 5)) <> "" Then
                        flexHinban.SetData(i, 5, macHinbanH1)
                        flexHinban.SetData(i, 23, lblLVMainPN.Text)
                    End If
                Next i

                If flexHinban.Rows.Count > 2 Then
                    If Trim(flexHinban(flexHinban.Rows.Count - 1, 5)) = "" Then
                        flexHinban.Rows.Count = flexHinban.Rows.Count - 1
                    End If
                End If

                ' The body picture is reloaded for the new hinban, and an empty path from
                ' SetPicFile clears it.
                Dim macFile As String
                macFile = ""
                macFile = SetPicFile(lblHinban(0).Text)

                If macFile = "" Then
                    leadHinban(0).Bitmap = 0
                Else
                    leadHinban(0).Load(macFile, 24, 1, 1)
                End If
            ElseIf mintSenSw = 4 Then
                ' Colour choice: MstHinS7 is searched by the current CRType and the chosen colour
                ' name. The first row gives the body suffix CRMainPN and the colour label, while
                ' column 23 is still filled from lblLVMainPN.
                macHinbanH1 = Trim(lblHinban(0).Text)
                macMainPN = Trim(lblHinbanPN.Text)
                macSize = flexKiki(flexKiki.Row, 2)

                gcmdMst.CommandText = "select * from MstHinS7 WHERE CRType='" & Replace(lblCRType.Text, "'", "''") & "' AND CRName='" & Replace(macSize, "'", "''") & "'"
                gdbRDMst = gcmdMst.ExecuteReader
                If gdbRDMst.HasRows = False Then
                Else
                    Do Until gdbRDMst.Read = False
                        macHinbanH1 = macMainPN & gdbRDMst.Item("CRMainPN").ToString
                        lblCRName.Text = gdbRDMst.Item("CRMainPN").ToString
                        lblColor.Text = gdbRDMst.Item("CRName").ToString
                        Exit Do
                    Loop
                End If
                gdbRDMst.Close()

                lblHinban(0).Text = macHinbanH1

                For i = 1 To flexHinban.Rows.Count - 1
                    If Trim(flexHinban(i, 5)) <> "" Then
                        flexHinban.SetData(i, 5, macHinbanH1)
                        flexHinban.SetData(i, 23, lblLVMainPN.Text)
                    End If
                Next i

                If flexHinban.Rows.Count > 2 Then
                    If Trim(flexHinban(flexHinban.Rows.Count - 1, 5)) = "" Then
                        flexHinban.Rows.Count = flexHinban.Rows.Count - 1
                    End If
                End If

                Dim macFile As String
                macFile = ""
                macFile = SetPicFile(lblHinban(0).Text)

                If macFile = "" Then
                    leadHinban(0).Bitmap = 0
                Else
                    leadHinban(0).Load(macFile, 24, 1, 1)
                End If
            Else

                'insert 2012/07/11
                If flexHinban.Rows.Count > 2 Then
                    ' Remove the trailing empty row left by the append-then-fill pattern, but keep
                    ' at least one data row.
                    If Trim(flexHinban(flexHinban.Rows.Count - 1, 5)) = "" Then
                        flexHinban.Rows.Count = flexHinban.Rows.Count - 1
                    End If
                End If

                ' Direct selection applies when the body–hood airflow was found (flag 0), when the
                ' body starts with one of the four listed prefixes, or when it has no HDType. The
                ' chosen row is selected across all columns and applied through
                ' flexHinban_ClickEvent.
                If (macNewQ_Flg = 0 Or Strings.Left(macHinbanH1, 10) = "FY-GKF32-W" Or Strings.Left(macHinbanH1, 10) = "FY-GKF32-C" Or Strings.Left(macHinbanH1, 10) = "FY-GKF35-W" Or Strings.Left(macHinbanH1, 10) = "FY-GKF35-C") Or macRecNo = 0 Then 'パイプ吸
                    If macSelRow <> -1 Then
                        flexHinban.Row = macSelRow
                    Else
                        flexHinban.Row = 1
                    End If
                    flexHinban.RowSel = flexHinban.Row
                    flexHinban.Col = 0
                    flexHinban.ColSel = flexHinban.Cols.Count - 1
                    flexHinban.Focus()
                    Call flexHinban_ClickEvent(flexHinban, New System.EventArgs())
                Else
                    ' Otherwise, for flag 3, the newly picked value goes into the current row
                    ' before row 1 is selected and applied: the body into column 5, the hood into
                    ' 8 or the switch into 11, by mode. Flag 1 reaching this point selects
                    ' nothing.
                    If macNewQ_Flg = 2 Or macNewQ_Flg = 3 Then
                        If mintSenSw = 0 Then
                            flexHinban.SetData(flexHinban.Row, 5, macHinbanH1)
                        ElseIf mintSenSw = 1 Then
                            flexHinban.SetData(flexHinban.Row, 8, flexKiki(flexKiki.Row, 2))
                        ElseIf mintSenSw = 2 Then
                            flexHinban.SetData(flexHinban.Row, 11, flexKiki(flexKiki.Row, 2))
                        End If
                        flexHinban.Row = 1
                        flexHinban.RowSel = 1
                        flexHinban.Col = 0
                        flexHinban.ColSel = flexHinban.Cols.Count - 1
                        flexHinban.Focus()
                        Call flexHinban_ClickEvent(flexHinban, New System.EventArgs())
                    End If
                End If

                ' With gIni.intEcoMode 1, plan group 1 and gIni.intQ_MaxMin 1, the last grid row
                ' is selected and applied instead. Kinds 1 and 23 and kinds where IsPaipe_All_In
                ' holds are excluded, and a grid with only row 1 is not applied again.
                If gIni.intEcoMode = 1 And L_W.PlanGroupNo = 1 Then '非エコモードかつ路線プランの場合
                    If gIni.intQ_MaxMin = 1 Then 'insert 2018/07/05
                        If mintKikiFlg = 1 Or mintKikiFlg = 23 Then
                        Else
                            If IsPaipe_All_In(CLngSafty(lstKikiFlg_N.Items(cboKikiSyu.SelectedIndex))) = 1 Then
                                GoTo LabelSyusei
                            End If
                            flexHinban.Row = flexHinban.Rows.Count - 1

                            If flexHinban.Row > 1 Then
                                flexHinban_ClickEvent(flexHinban, New System.EventArgs())
                            End If
                        End If

LabelSyusei:
                    End If
                End If
            End If
        End If

        ' Reached after the upper button's normal path and after the confirm button, and
        ' re-enables the option controls. Paths that handed over to cmdHontai_0_Click or exited on
        ' a message return before this point.
        cboColor.Enabled = True
        cboShape.Enabled = True
        cboUse.Enabled = True
        gboxFD.Enabled = True
        cboZaisitu.Enabled = True
        gboxGarari.Enabled = True
        gboxAmi.Enabled = True

        cboKikiSyu.Enabled = True
        cboLH.Enabled = True

        cboSw.Enabled = True

        cboFYVB.Enabled = True

        cmdApply.Enabled = True

        '品番取得して無ければ参照しない
        For i = 0 To 2
            ' A part button is enabled only when its hinban label has text. The hood button is
            ' also enabled by a non-empty HDType tag, and the body button always is.
            If Trim(lblHinban(i).Text) <> "" Then
                cmdHontai(i).Enabled = True
            End If
        Next i

        If Trim(lblHinban(1).Tag) <> "" Then
            cmdHontai(1).Enabled = True
        End If
        cmdHontai(0).Enabled = True

        cmdLouver.Enabled = True
        cmdSentei.Enabled = True

        ' The duct calculation button is enabled except when gintHinbanSw is 1.
        If gintHinbanSw = 1 Then
        Else
            cmdDuctCalc.Enabled = True
        End If

        txtMax.Enabled = True
        ' Hide the candidate frame and clear gintPictSw, ending the rebuild started above.
        fraKiki.Visible = False
        gintPictSw = 0
    End Sub
End Class
