' Event handlers of the equipment dialog that replace only the switch part numbers in the main
' form's grids, open combo dropdowns from the keyboard, select combo entries by code, and keep
' paired option buttons linked. The switch update first saves the dialog settings through
' UpdateBukkenData and recalculates each flexSelect row's quantities. It then takes each row of
' flexSelect and flexOther, looks up the row's switch type in MstHinS0New, and picks a switch for
' that type from MstHinS3L by cover_flg. Several handlers share Me.Tag as a reentrancy guard: they
' act only while it is "START", set it to "RUN" while changing controls, and restore "START"
' afterwards.
Partial Public Class diaKiki
    Inherits System.Windows.Forms.Form
    '2014/03/11 "Public Class diaKiki"から"Partial Public Class diaKiki"に変更

#Region "   スイッチのみ変更"
    Private Sub cmdSwRev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwRev.Click
        Dim intRow As Short
        Dim intCol As Short
        Dim intRowO As Short
        Dim intColO As Short
        Dim intRw As Short
        Dim strHinBan As String
        Dim strMainPN As String
        Dim strShoPN As String
        Dim strSWType As String
        Dim strShoPN_NEW As String
        Dim strHinMei As String

        Dim strMsg As String
        Dim strSelect As String

        Dim i As Short
        Dim intRtn As Short

        strMsg = ""
        strMsg = "設定した内容で「スイッチ品番のみ」変更します。" & vbNewLine & "　よろしいですか？"


        ' Answering No leaves the grids and the stored data untouched, because nothing below runs.
        If MsgBox(strMsg, MsgBoxStyle.YesNo, "スイッチのみ変更") = MsgBoxResult.No Then Exit Sub

        ' mintRevSw is 1 only while UpdateBukkenData runs and is back to 0 right afterwards, so
        ' later readers of the flag see 0 again.
        mintRevSw = 1
        Call UpdateBukkenData()
        mintRevSw = 0


        ' Rows 0 to 2 of flexSelect are skipped here and in the switch loop below, so its data
        ' rows start at index 3. Quantities are recalculated for each row before the part numbers
        ' are replaced.
        For i = 3 To frmMain.flexSelect.Rows.Count - 1
            Call CalcNeedQforflexSelect(i)          '2013/07/02 追加

        Next i

        ' Builds the text for the main form's label from the first KikiBaseFlgNew entry. If the
        ' hood panel is enabled, it joins the material, shape, use and FD texts; if instead the
        ' Qhi panel is enabled, it joins material, shape and FD. A code with no Case adds nothing:
        ' Zai_OA 1, Shape_OA 4, Use_OA 2 and FD_OA 0 give the stainless, square and thin-wall
        ' texts with no FD suffix. If neither panel is enabled, the label is set to an empty
        ' string.
        strShoPN = ""
        If pan_HoodOA_0.Enabled = True Then
            Select Case KikiBaseFlgNew(0).Zai_OA
                Case 0
                    strShoPN = "標準(ｱﾙﾐ・鋼板)"
                Case 1
                    strShoPN = "ｽﾃﾝﾚｽ"
            End Select
            Select Case KikiBaseFlgNew(0).Shape_OA
                Case 0
                    strShoPN = strShoPN & " 深形"
                Case 1
                    strShoPN = strShoPN & " 丸形"
                Case 2
                    strShoPN = strShoPN & " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有)"
                Case 3
                    strShoPN = strShoPN & " ﾌﾗｯﾄ(防風板)"
                Case 4
                    strShoPN = strShoPN & " 角形"
                Case 5
                    strShoPN = strShoPN & " ﾍﾞﾝﾄｷｬｯﾌﾟ"
                Case 7
                    strShoPN = strShoPN & " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)"
                ' Shape code 71 is its own value, not a variant of 7; every Case is matched
                ' exactly.
                Case 71
                    strShoPN = strShoPN & " ｶｸﾋﾟﾀ"
                Case 8
                    strShoPN = strShoPN & " 防風板ﾌﾗｯﾄ(覆い付)"
            End Select
            Select Case KikiBaseFlgNew(0).Use_OA
                Case 0
                    strShoPN = strShoPN & " 標準"
                Case 1
                    strShoPN = strShoPN & " 防音用"
                Case 2
                    strShoPN = strShoPN & " 薄壁用"
                Case 6
                    strShoPN = strShoPN & " 平形"
                Case 7
                    strShoPN = strShoPN & " 寒冷地"
            End Select
            Select Case KikiBaseFlgNew(0).FD_OA
                Case 1
                    strShoPN = strShoPN & " (FD付)"

            End Select

        ElseIf pan_Qhi_0.Enabled = True Then
            Select Case KikiBaseFlgNew(0).QhiZai
                Case 0
                    strShoPN = "標準(樹脂)"
                Case 1
                    strShoPN = "ｽﾃﾝﾚｽ"
            End Select

            Select Case KikiBaseFlgNew(0).QhiShape
                Case 0
                    strShoPN = strShoPN & " 丸形"
                Case 1
                    strShoPN = strShoPN & " 角形"
            End Select

            Select Case KikiBaseFlgNew(0).QhiFD
                Case 1
                    strShoPN = strShoPN & " (FD付)"

            End Select
        End If

        frmMain.lblStatic6_11.Text = strShoPN

        intCol = 0
        intRow = 0
        intColO = 0
        intRowO = 0
        strMainPN = ""
        strSWType = ""
        strHinBan = ""
        strShoPN_NEW = ""

        ' The grid's current cell is saved here and restored after both loops, so the rewrite
        ' leaves the user's selection where it was.
        intRow = frmMain.flexSelect.Row
        intCol = frmMain.flexSelect.Col

        For intRw = 3 To frmMain.flexSelect.Rows.Count - 1
            ' Column 23 holds the row's part number, and GetMainPN reduces it to the key used to
            ' find the switch type. Single quotes are doubled before the value is placed in the
            ' SQL text.
            strShoPN = Trim(frmMain.flexSelect.Item(intRw, 23))
            strMainPN = GetMainPN(strShoPN)
            gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(strMainPN, "'", "''") & "'"
            gdbRDMst = gcmdMst.ExecuteReader

            ' Only the first returned record's SWType is used. With no record, the type is empty
            ' and the row is skipped.
            If gdbRDMst.HasRows = False Then
                strSWType = ""
            Else
                'レコード（行）がある場合

                Do Until gdbRDMst.Read = False

                    strSWType = gdbRDMst.Item("SWType").ToString
                    Exit Do

                Loop

            End If
            gdbRDMst.Close()
            ' strSWType is assigned for every row before this test, so a type found for an earlier
            ' row cannot carry over.
            If strSWType = "" Then GoTo NEXT_RW
            ' Candidates come back in SWHinban order, so the first record whose cover_flg matches
            ' is the one used.
            gcmdMst.CommandText = "select * from MstHinS3L WHERE SWType='" & Replace(strSWType, "'", "''") & "' ORDER BY SWHinban"
            gdbRDMst = gcmdMst.ExecuteReader

            If gdbRDMst.HasRows = False Then
                GoTo NEXT_RW
            End If
            strShoPN_NEW = ""

            ' strShoPN_NEW was reset for this row. When the first KikiBaseFlgNew entry has SwType
            ' 1, a record needs cover_flg 1; any other SwType needs cover_flg 0. For example, with
            ' SwType 1 and records A (flag 0), B (flag 1) and C (flag 1) in that order, B is
            ' written. If no record matches, the row's switch columns keep their previous values.
            Do Until gdbRDMst.Read = False
                If KikiBaseFlgNew(0).SwType = 1 Then
                    If CIntSafty(gdbRDMst.Item("cover_flg").ToString) = 1 Then
                        strShoPN_NEW = gdbRDMst.Item("SWHinban").ToString
                    End If
                Else
                    If CIntSafty(gdbRDMst.Item("cover_flg").ToString) = 0 Then
                        strShoPN_NEW = gdbRDMst.Item("SWHinban").ToString
                    End If
                End If
                If strShoPN_NEW <> "" Then
                    strSelect = SetHinmei(strShoPN_NEW)
                    ' Column 30 receives the new switch part number and column 29 the name that
                    ' SetHinmei returns for it.
                    frmMain.flexSelect.Item(intRw, 30) = strShoPN_NEW
                    frmMain.flexSelect.Item(intRw, 29) = strSelect
                    GoTo NEXT_RW
                End If

            Loop
' Every path for a row ends here, so the reader is closed before the next row reuses gdbRDMst.
' When the jump comes from the empty-type check, that reader was already closed above.
NEXT_RW:
            gdbRDMst.Close()
        Next intRw


        intRowO = frmMain.flexOther.Row
        intColO = frmMain.flexOther.Col

        ' flexOther's data starts at row 1 and its part number is read from column 6. The
        ' cover_flg choice uses the second KikiBaseFlgNew entry, and the result goes to column 13
        ' with its name in column 12. Otherwise the steps match the flexSelect loop.
        For intRw = 1 To frmMain.flexOther.Rows.Count - 1
            strShoPN = Trim(frmMain.flexOther.Item(intRw, 6))
            strMainPN = GetMainPN(strShoPN)
            gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(strMainPN, "'", "''") & "'"
            gdbRDMst = gcmdMst.ExecuteReader

            If gdbRDMst.HasRows = False Then
                strSWType = ""
            Else
                'レコード（行）がある場合

                Do Until gdbRDMst.Read = False

                    strSWType = gdbRDMst.Item("SWType").ToString
                    Exit Do

                Loop

            End If
            gdbRDMst.Close()
            If strSWType = "" Then GoTo NEXT_RWO
            gcmdMst.CommandText = "select * from MstHinS3L WHERE SWType='" & Replace(strSWType, "'", "''") & "' ORDER BY SWHinban"
            gdbRDMst = gcmdMst.ExecuteReader

            If gdbRDMst.HasRows = False Then
                GoTo NEXT_RWO
            End If
            strShoPN_NEW = ""

            Do Until gdbRDMst.Read = False
                If KikiBaseFlgNew(1).SwType = 1 Then
                    If CIntSafty(gdbRDMst.Item("cover_flg").ToString) = 1 Then
                        strShoPN_NEW = gdbRDMst.Item("SWHinban").ToString
                    End If
                Else
                    If CIntSafty(gdbRDMst.Item("cover_flg").ToString) = 0 Then
                        strShoPN_NEW = gdbRDMst.Item("SWHinban").ToString
                    End If
                End If
                If strShoPN_NEW <> "" Then
                    strHinMei = SetHinmei(strShoPN_NEW)
                    frmMain.flexOther.Item(intRw, 13) = strShoPN_NEW
                    frmMain.flexOther.Item(intRw, 12) = strHinMei
                    GoTo NEXT_RWO
                End If

            Loop
NEXT_RWO:
            gdbRDMst.Close()
        Next intRw

        frmMain.flexSelect.Row = intRow
        frmMain.flexSelect.Col = intCol

        frmMain.flexOther.Row = intRowO
        frmMain.flexOther.Col = intColO

        ' The dialog returns OK to its caller only after both grids have been processed.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


#End Region

#Region "   機器選択"
    ''' <summary>
    ''' One KeyDown handler serves every hood and Qhi combo on both sides. Space opens the dropdown,
    ''' and Up and Down return without further handling. Enter on a closed list runs the cboFD_OA_0
    ''' commit handler with the pressing combo as sender, so a keyboard confirmation takes the same
    ''' path as a selection. eventSender is used late-bound, so DroppedDown is resolved at run time
    ''' on the combo.
    ''' </summary>
    Private Sub cboQhiFD_0_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboVB_EA_1.KeyDown, cboAmi_EA_1.KeyDown, _
                cboZai_EA_1.KeyDown, cboFD_EA_1.KeyDown, cboGarari_EA_1.KeyDown, cboShape_EA_1.KeyDown, cboUse_EA_1.KeyDown, _
                cboIro_OA_1.KeyDown, cboVB_OA_1.KeyDown, cboAmi_OA_1.KeyDown, cboZai_OA_1.KeyDown, cboFD_OA_1.KeyDown, _
                cboGarari_OA_1.KeyDown, cboShape_OA_1.KeyDown, cboUse_OA_1.KeyDown, _
                cboIro_EA_0.KeyDown, cboVB_EA_0.KeyDown, cboAmi_EA_0.KeyDown, cboZai_EA_0.KeyDown, cboFD_EA_0.KeyDown, _
                cboGarari_EA_0.KeyDown, cboShape_EA_0.KeyDown, cboUse_EA_0.KeyDown, _
                cboIro_OA_0.KeyDown, cboVB_OA_0.KeyDown, cboAmi_OA_0.KeyDown, cboZai_OA_0.KeyDown, cboFD_OA_0.KeyDown, _
                cboGarari_OA_0.KeyDown, cboShape_OA_0.KeyDown, cboUse_OA_0.KeyDown, _
                cboQhiIro_1.KeyDown, cboQhiVB_1.KeyDown, cboQhiShape_1.KeyDown, cboQhiZai_1.KeyDown, cboQhiFD_1.KeyDown, _
                cboQhiHilo_1.KeyDown, cboQhiType_1.KeyDown, _
                cboQhiIro_0.KeyDown, cboQhiVB_0.KeyDown, cboQhiShape_0.KeyDown, cboQhiZai_0.KeyDown, cboQhiFD_0.KeyDown, _
                cboQhiHilo_0.KeyDown, cboQhiType_0.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Space
                If eventSender.DroppedDown = False Then
                    eventSender.DroppedDown = True

                End If


            Case System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Up
                Exit Sub


            Case System.Windows.Forms.Keys.Enter
                If eventSender.DroppedDown = False Then
                    Call cboFD_OA_0_SelectionChangeCommitted(eventSender, New System.EventArgs())
                End If

        End Select

    End Sub
    Private Sub cboFD_OA_0_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboVB_EA_1.GotFocus, cboAmi_EA_1.GotFocus, _
                cboZai_EA_1.GotFocus, cboFD_EA_1.GotFocus, cboGarari_EA_1.GotFocus, cboShape_EA_1.GotFocus, cboUse_EA_1.GotFocus, _
                cboIro_OA_1.GotFocus, cboVB_OA_1.GotFocus, cboAmi_OA_1.GotFocus, cboZai_OA_1.GotFocus, cboFD_OA_1.GotFocus, _
                cboGarari_OA_1.GotFocus, cboShape_OA_1.GotFocus, cboUse_OA_1.GotFocus, _
                cboIro_EA_0.GotFocus, cboVB_EA_0.GotFocus, cboAmi_EA_0.GotFocus, cboZai_EA_0.GotFocus, cboFD_EA_0.GotFocus, _
                cboGarari_EA_0.GotFocus, cboShape_EA_0.GotFocus, cboUse_EA_0.GotFocus, _
                cboIro_OA_0.GotFocus, cboVB_OA_0.GotFocus, cboAmi_OA_0.GotFocus, cboZai_OA_0.GotFocus, cboFD_OA_0.GotFocus, _
                cboGarari_OA_0.GotFocus, cboShape_OA_0.GotFocus, cboUse_OA_0.GotFocus, _
                cboQhiIro_1.GotFocus, cboQhiVB_1.GotFocus, cboQhiShape_1.GotFocus, cboQhiZai_1.GotFocus, cboQhiFD_1.GotFocus, _
                cboQhiHilo_1.GotFocus, cboQhiType_1.GotFocus, _
                cboQhiIro_0.GotFocus, cboQhiVB_0.GotFocus, cboQhiShape_0.GotFocus, cboQhiZai_0.GotFocus, cboQhiFD_0.GotFocus, _
                cboQhiHilo_0.GotFocus, cboQhiType_0.GotFocus

        Dim posiCombo As System.Windows.Forms.ComboBox

    End Sub

    ''' <summary>
    ''' Selects in targetComboBox the index of the first targetListBox item equal to strCode, or
    ''' equal to intCode when strCode is empty; the list box serves as a parallel code table for the
    ''' combo's entries. If nothing matches, index 0 is selected. For example, with item codes 0, 1
    ''' and 5, intCode 3 selects index 0 and intCode 5 selects index 2.
    ''' </summary>
    Private Sub setComboDiso(ByRef targetComboBox As Windows.Forms.ComboBox, ByRef targetListBox As Windows.Forms.ListBox,
                                ByVal intCode As Short, Optional ByVal strCode As String = "")

        Dim intIdxValue As Short = -1
        Dim intIdx As Short = 0
        If strCode <> "" Then

            For intIdx = 0 To targetListBox.Items.Count - 1
                If targetListBox.Items(intIdx) = strCode Then
                    intIdxValue = intIdx
                    Exit For
                End If
            Next

            If intIdxValue = -1 Then
                intIdxValue = 0
            End If


        Else

            For intIdx = 0 To targetListBox.Items.Count - 1
                If targetListBox.Items(intIdx) = intCode Then
                    intIdxValue = intIdx
                    Exit For
                End If
            Next

            If intIdxValue = -1 Then
                intIdxValue = 0
            End If

        End If

        targetComboBox.SelectedIndex = intIdxValue

    End Sub

#End Region

#Region "    SW変更"


    Private Sub optAuto_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAuto_0.CheckedChanged
        ' Changes are ignored while Tag is not "START". Otherwise mintLinkSw becomes 1 when
        ' optAuto_1 is checked and 0 when it is not.
        If Me.Tag <> "START" Then Exit Sub

        If optAuto_1.Checked = True Then
            mintLinkSw = 1
        Else
            mintLinkSw = 0
        End If

    End Sub

    ''' <summary>
    ''' Handles both switch combos. Tag stays "RUN" during the update, so change events raised in
    ''' the meantime see a tag other than "START" and return.
    ''' </summary>
    Private Sub cboSW_SelectionChangeCommitted(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSWC.SelectionChangeCommitted, cboSW.SelectionChangeCommitted
        Dim intI As Short
        Dim strName As String
        Dim typKikiBaseTmp(1) As KikiBase
        strName = eventSender.name

        'strNameには変更があったオブジェクトの「名前」がはいる
        If Me.Tag <> "START" Then Exit Sub
        '初期表示の時、変更が発生したことと区別するため"START"にする

        Me.Tag = "RUN"
        ' Both KikiBaseFlgNew entries are copied into a local array, and SWFlg and SwType are set
        ' there from the lstSW and lstSWC items at the combos' selected indexes. mTarKikiBaseFlg
        ' instead receives the selected indexes themselves, not the list codes.
        For intI = 0 To 1
            typKikiBaseTmp(intI) = KikiBaseFlgNew(intI)
        Next

        For intI = 0 To 1
            With typKikiBaseTmp(intI)
                .SWFlg = lstSW.Items(cboSW.SelectedIndex)
                .SwType = lstSWC.Items(cboSWC.SelectedIndex)
            End With
        Next

        mTarKikiBaseFlg.SWFlg = cboSW.SelectedIndex
        mTarKikiBaseFlg.SwType = cboSWC.SelectedIndex

        Me.Tag = "START"

    End Sub
#End Region

#Region "   '2012/08/20膠着部分処理----------------"


    ''' <summary>
    ''' When mintLinkSw is 0, checking or clearing a D option copies its state to the V option with
    ''' the same suffix, and a V option copies to its D option. For example, checking optKW_D_1
    ''' checks optKW_V_1. The "RUN" tag stops the mirrored change from re-entering this handler and
    ''' copying the state back.
    ''' </summary>
    Private Sub optKW_D_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optKW_V_1.CheckedChanged, optKW_V_0.CheckedChanged, optKW_D_1.CheckedChanged, optKW_D_0.CheckedChanged

        Dim i As Short
        Dim strName As String

        strName = eventSender.name

        If Me.Tag <> "START" Then Exit Sub
        '初期表示の時、変更処理を行なわないようにする
        Me.Tag = "RUN"

        i = 0

        If mintLinkSw = 0 Then
            '連動チェックオフならば以下の処理には進まない。

            With eventSender
                Select Case strName
                    Case "optKW_D_0"
                        optKW_V_0.Checked = .Checked
                    Case "optKW_D_1"
                        optKW_V_1.Checked = .Checked
                    Case "optKW_V_0"
                        optKW_D_0.Checked = .Checked
                    Case "optKW_V_1"
                        optKW_D_1.Checked = .Checked
                End Select

            End With

        End If

        Me.Tag = "START"

    End Sub
#End Region


End Class
