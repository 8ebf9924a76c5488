' Handles the plan button and the flexOther grid events of the main form. cmdPlan_Click saves the
' current basFanPlanning.L_W plan values and opens frmPlanSet. If the plan number or group
' changed, it asks for confirmation, then either puts the old plan back or clears dependent tables
' and figures, rewrites tblPlan, and re-runs the equipment-class handlers row by row on flexSelect
' and flexOther, using the SA/RA flags from tblHinAutoControl. It then shows diaKiki, runs
' AutoHinbanNew or CalcEffect, and refills the hood columns of both grids in red. The grid
' handlers block in-place editing of flexOther and send double-clicks on columns 5 to 10, 12 and
' 13 to cmdHinban_Click.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "
#End Region

    Private Sub cmdPlan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlan.Click
        Dim intPhaseEdit As Short
        Dim intLoop, intAutoFlg, intOldGroupNo As Short
        ' The plan number, name and group are captured before frmPlanSet runs, because the dialog
        ' may change basFanPlanning.L_W. They are needed both to restore the plan on Cancel or No
        ' and to look up tblHinAutoControl by old and new plan.
        Dim intOldPlanNo As Short = basFanPlanning.L_W.PlanNo
        Dim intRow As Short
        Dim strHinban, strOldPtn As String
        Dim strOldPlanName As String = basFanPlanning.L_W.PlanName
        intOldGroupNo = basFanPlanning.L_W.PlanGroupNo
        ' strOldPtn keeps the pattern label text shown before the change and is used only in the
        ' eco-mode confirmation message.
        strOldPtn = lblPtn.Text
        intOldPlanNo = basFanPlanning.L_W.PlanNo
        ' intAutoFlg decides at the end whether AutoHinbanNew runs (1) or only CalcEffect (0).
        intAutoFlg = 0
        Dim intPlanNo As Short
        Dim strTable As String
        Dim intWork() As Short
        Dim intKyokuCls, intCount, intPlanNo2, intRet As Short
        Dim intAns As Integer
        Dim intSaveRow, intType As Short
        Dim strMsg, strTable2 As String
        Dim intDelFlg As Short
        Dim intKillSyu() As Short
        Dim intSAFlg, intRAFlg As Short
        Dim csSelect As C1.Win.C1FlexGrid.CellStyle
        Dim rngSelect As C1.Win.C1FlexGrid.CellRange
        Dim csOther As C1.Win.C1FlexGrid.CellStyle
        Dim rngOther As C1.Win.C1FlexGrid.CellRange

        ' On Cancel the saved plan values are put back into L_W, the labels are refreshed and
        ' tblPlan is rewritten with them. The handler then ends without showing diaKiki.
        If My.Forms.frmPlanSet.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            basFanPlanning.L_W.PlanNo = intOldPlanNo
            basFanPlanning.L_W.PlanName = strOldPlanName
            basFanPlanning.L_W.PlanGroupNo = intOldGroupNo
            lblStatic6_21.Text = basFanPlanning.L_W.PlanName
            ' The tens digit of PlanNo picks the label and whether fraRASA is shown. For example,
            ' PlanNo 23 gives Int(2.3) = 2, so 第三種 is shown, the frame is hidden and optRASA_1 is
            ' checked. Only tens digit 1 leaves the frame visible.
            If Int(basFanPlanning.L_W.PlanNo / 10) = 1 Then
                lblStatic6_10.Text = "第一種"
                fraRASA.Visible = True
            ElseIf Int(basFanPlanning.L_W.PlanNo / 10) = 2 Then
                lblStatic6_10.Text = "第三種"
                fraRASA.Visible = False
                optRASA_1.Checked = True
            ElseIf Int(basFanPlanning.L_W.PlanNo / 10) = 3 Then
                lblStatic6_10.Text = "第一種 + 第三種"
                fraRASA.Visible = False
                optRASA_1.Checked = True
            Else
                lblStatic6_10.Text = ""
                fraRASA.Visible = False
                optRASA_1.Checked = True
            End If
            strTable = "tblPlan"
            intPlanNo = 0
            ' The read only tells whether tblPlan has a row. intPlanNo becomes -1 when the table
            ' is empty, which skips the DELETE.
            basFanPlanning.gcmd.CommandText = "select * from " & strTable
            basFanPlanning.gdbRD = basFanPlanning.gcmd.ExecuteReader()
            If Not basFanPlanning.gdbRD.HasRows Then
                intPlanNo = -1
            Else
                basFanPlanning.gdbRD.Read()
                intPlanNo = CShort(basFanPlanning.gdbRD("PlanNo").ToString())
            End If
            basFanPlanning.gdbRD.Close()
            If Not intPlanNo = -1 Then
                basFanPlanning.gcmd.Parameters.Clear()
                basFanPlanning.gcmd.CommandText = "DELETE FROM " & strTable
                basFanPlanning.gcmd.ExecuteNonQuery()
            End If
            basFanPlanning.gcmd.Parameters.Clear()
            ' tblPlan is kept as a single row: all rows are deleted, one is inserted with PlanNo,
            ' and the UPDATE without WHERE then fills that row's name and group. A Nothing plan
            ' name is stored as an empty string.
            basFanPlanning.gcmd.CommandText = "INSERT INTO " & strTable & " (PlanNo) VALUES (" & basFanPlanning.L_W.PlanNo & ")"
            basFanPlanning.gcmd.ExecuteNonQuery()
            basFanPlanning.gcmd.Parameters.Clear()
            basFanPlanning.gcmd.CommandText = "UPDATE " & strTable & " SET PlanName=?,PlanNameEdit=?,PlanGroupNo=" & basFanPlanning.L_W.PlanGroupNo
            basFanPlanning.gcmd.Parameters.AddWithValue("PlanName", If(basFanPlanning.L_W.PlanName, ""))
            basFanPlanning.gcmd.Parameters.AddWithValue("PlanNameEdit", If(basFanPlanning.L_W.PlanName, ""))
            basFanPlanning.gcmd.ExecuteNonQuery()
            basFanPlanning.gcmd.Parameters.Clear()
            Exit Sub
        End If

        ' The change flow runs only when the plan number or group differs from the saved values.
        ' Choosing the same plan goes straight to diaKiki.
        If Not intOldPlanNo = basFanPlanning.L_W.PlanNo Or Not intOldGroupNo = basFanPlanning.L_W.PlanGroupNo Then
            ReDim intWork(6)
            intType = 0
            Select Case basFanPlanning.L_W.PlanNo
                Case 11, 12, 14, 15, 31, 32, 34, 35
                    intType = 0
                Case Else
                    intType = 1
            End Select
            intCount = 0
            If basFanPlanning.gIni.intEcoMode = 1 Then
                strMsg = "換気プランを変更します。" & vbCrLf & vbCrLf & "　修正前 換気プラン：" & strOldPlanName & vbCrLf & "　　　　　　　　　　 " & strOldPtn & vbCrLf & "　修正後 換気プラン：" & Trim(basFanPlanning.L_W.PlanName) & vbCrLf & "　　　　　　　　　　 " & lblPtn.Text & vbCrLf & vbCrLf
            Else
                strMsg = "換気プランを変更します。" & vbCrLf & vbCrLf & "　修正前 換気プラン：" & strOldPlanName & vbCrLf & "　修正後 換気プラン：" & Trim(basFanPlanning.L_W.PlanName) & vbCrLf & vbCrLf
            End If
            intKyokuCls = 0
            ' The message lists the old and new plan names, and in eco mode also the old and new
            ' pattern labels. intAns is reused later: a cancelled diaSymbolKill forces it to No,
            ' so the restore branch runs.
            intAns = MsgBox(strMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "換気プラン変更")
            If intAns = MsgBoxResult.Yes Then
                ' intPhaseEdit becomes 1 if any tblPhase row has mcintPhaseEdit1 = 1. It stays 0
                ' for an empty table, which skips the symbol-kill step.
                basFanPlanning.gcmd.CommandText = "SELECT * FROM tblPhase"
                basFanPlanning.gdbRD = basFanPlanning.gcmd.ExecuteReader()
                Do While basFanPlanning.gdbRD.Read()
                    If basFanPlanning.gdbRD("mcintPhaseEdit1") = 1 Then
                        intPhaseEdit = 1
                    End If
                Loop
                basFanPlanning.gdbRD.Close()
                ' Cancelling DiaHinAuto leaves the handler at once, so nothing below is written
                ' and diaKiki is not shown. Otherwise its mintKyoku_Cls value is kept and later
                ' decides whether flexOther rows are processed.
                If My.Forms.DiaHinAuto.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                    My.Forms.DiaHinAuto.Dispose()
                    Exit Sub
                End If
                intKyokuCls = My.Forms.DiaHinAuto.mintKyoku_Cls
                My.Forms.DiaHinAuto.Dispose()
                If intPhaseEdit = 1 Then
                    ReDim intKillSyu(5)
                    intDelFlg = 0
                    intKillSyu(0) = 0
                    intKillSyu(1) = 0
                    intKillSyu(2) = 0
                    intKillSyu(3) = 0
                    intKillSyu(4) = 0
                    ' mintKyokuDel passes the DiaHinAuto choice into diaSymbolKill before it
                    ' opens. Its delete flag and the first five mintKillSyu entries are copied out
                    ' only when it is not cancelled.
                    My.Forms.diaSymbolKill.mintKyokuDel = intKyokuCls
                    If My.Forms.diaSymbolKill.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                        My.Forms.diaSymbolKill.Dispose()
                        intAns = MsgBoxResult.No
                        intDelFlg = 0
                    Else
                        intDelFlg = My.Forms.diaSymbolKill.mintDelFlg
                        intKillSyu(0) = My.Forms.diaSymbolKill.mintKillSyu(0)
                        intKillSyu(1) = My.Forms.diaSymbolKill.mintKillSyu(1)
                        intKillSyu(2) = My.Forms.diaSymbolKill.mintKillSyu(2)
                        intKillSyu(3) = My.Forms.diaSymbolKill.mintKillSyu(3)
                        intKillSyu(4) = My.Forms.diaSymbolKill.mintKillSyu(4)
                        My.Forms.diaSymbolKill.Dispose()
                    End If
                    ' When diaSymbolKill reports a delete flag above 0, tblHinban and tblBuzai are
                    ' emptied and the figure collection is rebuilt.
                    If intDelFlg > 0 Then
                        basFanPlanning.gcmd.CommandText = "DELETE FROM tblHinban"
                        basFanPlanning.gcmd.ExecuteNonQuery()
                        basFanPlanning.gcmd.CommandText = "DELETE FROM tblBuzai"
                        basFanPlanning.gcmd.ExecuteNonQuery()
                        ' The collection is 1-based. Count is read once when the loop starts and
                        ' item 1 is removed on each pass, so the collection is empty before
                        ' ReadZukeiData04 refills it using intKillSyu.
                        For intLoop = 1 To basZumen_Duct04.mcolZukeis.Count
                            basZumen_Duct04.mcolZukeis.Remove(1)
                        Next
                        basZumen_Duct04.ReadZukeiData04(intKillSyu, basZumen_Duct04.mcolZukeis)
                        ' tblZukei is emptied before UpdateZukeiData04 is called, and
                        ' tblZukeiKigou is emptied after it.
                        basFanPlanning.gcmd.CommandText = "DELETE FROM tblZukei"
                        basFanPlanning.gcmd.ExecuteNonQuery()
                        basZumen_Duct04.UpdateZukeiData04()
                        basFanPlanning.gcmd.CommandText = "DELETE FROM tblZukeiKigou"
                        basFanPlanning.gcmd.ExecuteNonQuery()
                        ' Phase columns are set to 8 only where the matching gtblPhaseFlg entry is
                        ' 1. When figures remain, only mcintPhaseSelect (flag 7) is touched; when
                        ' none are left, mcintPhaseEdit1, mcintPhaseEdit2 and mcintPhasePrint
                        ' (flags 12, 13 and 14) are set as well.
                        If basZumen_Duct04.mcolZukeis.Count > 0 Then
                            If basMenu.gtblPhaseFlg(7) = 1 Then
                                basFanPlanning.gcmd.CommandText = "Update tblPhase SET mcintPhaseSelect = 8"
                                basFanPlanning.gcmd.ExecuteNonQuery()
                            End If
                        Else
                            If basMenu.gtblPhaseFlg(7) = 1 Then
                                basFanPlanning.gcmd.CommandText = "Update tblPhase SET mcintPhaseSelect = 8"
                                basFanPlanning.gcmd.ExecuteNonQuery()
                            End If
                            If basMenu.gtblPhaseFlg(12) = 1 Then
                                basFanPlanning.gcmd.CommandText = "Update tblPhase SET mcintPhaseEdit1 = 8"
                                basFanPlanning.gcmd.ExecuteNonQuery()
                            End If
                            If basMenu.gtblPhaseFlg(13) = 1 Then
                                basFanPlanning.gcmd.CommandText = "Update tblPhase SET mcintPhaseEdit2 = 8"
                                basFanPlanning.gcmd.ExecuteNonQuery()
                            End If
                            If basMenu.gtblPhaseFlg(14) = 1 Then
                                basFanPlanning.gcmd.CommandText = "Update tblPhase SET mcintPhasePrint = 8"
                                basFanPlanning.gcmd.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
            End If
            If intAns = MsgBoxResult.Yes Then
                ' From here to the end of the procedure, any runtime error is ignored and
                ' execution continues with the next statement, because On Error Resume Next stays
                ' active for the rest of the method.
                On Error Resume Next
                ' Setting intAutoFlg here means a confirmed change always ends with AutoHinbanNew,
                ' even if no grid row is reprocessed below.
                intAutoFlg = 1
                strTable2 = "tblPlan"
                basFanPlanning.gcmd.CommandText = "select * from " & strTable2
                basFanPlanning.gdbRD = basFanPlanning.gcmd.ExecuteReader()
                If Not basFanPlanning.gdbRD.HasRows Then
                    intPlanNo2 = -1
                Else
                    basFanPlanning.gdbRD.Read()
                    intPlanNo2 = CShort(basFanPlanning.gdbRD("PlanNo").ToString())
                End If
                basFanPlanning.gdbRD.Close()
                If Not intPlanNo2 = -1 Then
                    basFanPlanning.gcmd.Parameters.Clear()
                    basFanPlanning.gcmd.CommandText = "DELETE FROM " & strTable2
                    basFanPlanning.gcmd.ExecuteNonQuery()
                End If
                basFanPlanning.gcmd.Parameters.Clear()
                basFanPlanning.gcmd.CommandText = "INSERT INTO " & strTable2 & " (PlanNo) VALUES (" & basFanPlanning.L_W.PlanNo & ")"
                basFanPlanning.gcmd.ExecuteNonQuery()
                basFanPlanning.gcmd.Parameters.Clear()
                basFanPlanning.gcmd.CommandText = "UPDATE " & strTable2 & " SET PlanName=?,PlanNameEdit=?,PlanGroupNo=" & basFanPlanning.L_W.PlanGroupNo
                basFanPlanning.gcmd.Parameters.AddWithValue("PlanName", If(basFanPlanning.L_W.PlanName, ""))
                basFanPlanning.gcmd.Parameters.AddWithValue("PlanNameEdit", If(basFanPlanning.L_W.PlanName, ""))
                intRet = CShort(basFanPlanning.gcmd.ExecuteNonQuery())
                basFanPlanning.gcmd.Parameters.Clear()
                ' Both flags default to 1. When tblHinAutoControl has no row for this group and
                ' old/new plan pair, every eligible row is reprocessed.
                intSAFlg = 1
                intRAFlg = 1
                ' Group 1 reads the control table through the PES connection; every other group
                ' uses the SP connection.
                If basFanPlanning.L_W.PlanGroupNo = 1 Then
                    basFigure.gcmdMstHinAuto.Connection = basFigure.gcnMstHinAutoPESDatabase
                Else
                    basFigure.gcmdMstHinAuto.Connection = basFigure.gcnMstHinAutoSPDatabase
                End If
                basFigure.gcmdMstHinAuto.CommandText = "select * from tblHinAutoControl WHERE GroupNo=" & basFanPlanning.L_W.PlanGroupNo & " AND ButtonNo_1=" & intOldPlanNo & " AND ButtonNo_2=" & basFanPlanning.L_W.PlanNo & " ORDER BY ButtonNo_1,ButtonNo_2"
                basFigure.gdbRDMstHinAuto = basFigure.gcmdMstHinAuto.ExecuteReader()
                If Not basFigure.gdbRDMstHinAuto.HasRows Then
                Else
                    ' Only the first matching row is used (Exit Do), and a DBNull flag counts as
                    ' 0.
                    Do While basFigure.gdbRDMstHinAuto.Read()
                        If IsDBNull(basFigure.gdbRDMstHinAuto("SA_Flg")) Then
                            intSAFlg = 0
                        Else
                            intSAFlg = CShort(basFigure.gdbRDMstHinAuto("SA_Flg"))
                        End If
                        If IsDBNull(basFigure.gdbRDMstHinAuto("RA_Flg")) Then
                            intRAFlg = 0
                        Else
                            intRAFlg = CShort(basFigure.gdbRDMstHinAuto("RA_Flg"))
                        End If
                        Exit Do
                    Loop
                End If
                basFigure.gdbRDMstHinAuto.Close()
                ' Data rows start at index 3. Rows whose RoomIDSub value is from 1 to 49, and rows
                ' with a blank column 41, are left alone. For the rest, SA_Flg covers rows whose
                ' column 45 is 1 and RA_Flg covers the others, so with both flags set each
                ' remaining row gets cmdKikiCls_Click once.
                intSaveRow = flexSelect.Row
                For intLoop = 3 To flexSelect.Rows.Count - 1
                    If basCommon.CIntSafty(flexSelect(intLoop, basFanPlanning.SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) >= 1 And basCommon.CIntSafty(flexSelect(intLoop, basFanPlanning.SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)) < 50 Then
                    Else
                        If Trim(CStr(flexSelect(intLoop, 41))) = "" Then Continue For
                        If intSAFlg = 1 Then
                            If flexSelect(intLoop, 45) = 1 Then
                                ' The grid selection is moved to the row and mintAutoStartSw is 1
                                ' only for the duration of the call. intSaveRow restores the
                                ' user's row after the loop.
                                flexSelect.Row = intLoop
                                mintAutoStartSw = 1
                                cmdKikiCls_Click(cmdKikiCls, eventArgs)
                                mintAutoStartSw = 0
                                intAutoFlg = 1
                            End If
                        End If
                        If intRAFlg = 1 Then
                            If flexSelect(intLoop, 45) <> 1 Then
                                flexSelect.Row = intLoop
                                mintAutoStartSw = 1
                                cmdKikiCls_Click(cmdKikiCls, eventArgs)
                                mintAutoStartSw = 0
                                intAutoFlg = 1
                            End If
                        End If
                    End If
                Next
                ' Rows with column 41 above 50 are removed walking upward, so a removal never
                ' shifts a row that is still to be checked. For example, removing row 5 first
                ' leaves rows 3 and 4 where they were.
                For intLoop = flexSelect.Rows.Count - 1 To 3 Step -1
                    If flexSelect(intLoop, 41) > 50 Then
                        flexSelect.RemoveItem(intLoop)
                    End If
                Next
                flexSelect.Row = intSaveRow
                ' flexOther rows are reprocessed only when DiaHinAuto returned a nonzero
                ' mintKyoku_Cls and both SA and RA flags are 1. The flag test does not depend on
                ' the row, so either every row from 1 is handled or none is.
                If intKyokuCls = 0 Then
                Else
                    intSaveRow = flexOther.Row
                    For intLoop = 1 To flexOther.Rows.Count - 1
                        If intSAFlg = 0 Or intRAFlg = 0 Then
                        Else
                            flexOther.Row = intLoop
                            cmdKikiCls_1_Click(cmdKikiCls_1, eventArgs)
                            intAutoFlg = 1
                        End If
                    Next
                    flexOther.Row = intSaveRow
                End If
            Else
                ' Answer No, or a cancelled diaSymbolKill, restores the saved plan the same way as
                ' the frmPlanSet cancel path, including rewriting tblPlan with the old values.
                basFanPlanning.L_W.PlanNo = intOldPlanNo
                basFanPlanning.L_W.PlanName = strOldPlanName
                basFanPlanning.L_W.PlanGroupNo = intOldGroupNo
                lblStatic6_21.Text = basFanPlanning.L_W.PlanName
                If Int(basFanPlanning.L_W.PlanNo / 10) = 1 Then
                    lblStatic6_10.Text = "第一種"
                    fraRASA.Visible = True
                ElseIf Int(basFanPlanning.L_W.PlanNo / 10) = 2 Then
                    lblStatic6_10.Text = "第三種"
                    fraRASA.Visible = False
                    optRASA_1.Checked = True
                ElseIf Int(basFanPlanning.L_W.PlanNo / 10) = 3 Then
                    lblStatic6_10.Text = "第一種 + 第三種"
                    fraRASA.Visible = False
                    optRASA_1.Checked = True
                Else
                    lblStatic6_10.Text = ""
                    fraRASA.Visible = False
                    optRASA_1.Checked = True
                End If
                strTable2 = "tblPlan"
                basFanPlanning.gcmd.CommandText = "select * from " & strTable2
                basFanPlanning.gdbRD = basFanPlanning.gcmd.ExecuteReader()
                If Not basFanPlanning.gdbRD.HasRows Then
                    intPlanNo2 = -1
                Else
                    basFanPlanning.gdbRD.Read()
                    intPlanNo2 = CShort(basFanPlanning.gdbRD("PlanNo").ToString())
                End If
                basFanPlanning.gdbRD.Close()
                If Not intPlanNo2 = -1 Then
                    basFanPlanning.gcmd.Parameters.Clear()
                    basFanPlanning.gcmd.CommandText = "DELETE FROM " & strTable2
                    basFanPlanning.gcmd.ExecuteNonQuery()
                End If
                basFanPlanning.gcmd.Parameters.Clear()
                basFanPlanning.gcmd.CommandText = "INSERT INTO " & strTable2 & " (PlanNo) VALUES (" & basFanPlanning.L_W.PlanNo & ")"
                basFanPlanning.gcmd.ExecuteNonQuery()
                basFanPlanning.gcmd.Parameters.Clear()
                basFanPlanning.gcmd.CommandText = "UPDATE " & strTable2 & " SET PlanName=?,PlanNameEdit=?,PlanGroupNo=" & basFanPlanning.L_W.PlanGroupNo
                basFanPlanning.gcmd.Parameters.AddWithValue("PlanName", If(basFanPlanning.L_W.PlanName, ""))
                basFanPlanning.gcmd.Parameters.AddWithValue("PlanNameEdit", If(basFanPlanning.L_W.PlanName, ""))
                intRet = CShort(basFanPlanning.gcmd.ExecuteNonQuery())
                basFanPlanning.gcmd.Parameters.Clear()
            End If
        End If

        ' diaKiki is shown the same way in both modes, so intEcoMode has no effect here.
        If basFanPlanning.gIni.intEcoMode = 0 Then
            My.Forms.diaKiki.ShowDialog()
        Else
            My.Forms.diaKiki.ShowDialog()
        End If

        ' Rows with column 41 above 50 are cleared again before AutoHinbanNew. DoEvents lets
        ' fraMess paint before that call runs on the UI thread.
        If intAutoFlg = 1 Then
            mstrKikiChg = 0
            For intLoop = flexSelect.Rows.Count - 1 To 3 Step -1
                If flexSelect(intLoop, 41) > 50 Then
                    flexSelect.RemoveItem(intLoop)
                End If
            Next
            fraMess.Visible = True
            fraMess.BringToFront()
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            basReadRoomDataSen.AutoHinbanNew()
            ' mintAutoSwFlg is 1 only during the simulated cmdSWFlg click.
            mintAutoSwFlg = 1
            cmdSWFlg.PerformClick()
            mintAutoSwFlg = 0
            fraMess.Visible = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            ' Without an automatic run, only CalcEffect is called.
            basReadRoomDataSen.CalcEffect()
        End If

        strHinban = ""
        intRow = 0
        ' Column 28 of each flexSelect data row, and column 11 of each flexOther row, are refilled
        ' from GetHood_OEM of the trimmed value in column 26 or column 9.
        For intRow = 3 To flexSelect.Rows.Count - 1
            strHinban = Trim(CStr(flexSelect(intRow, 26)))
            flexSelect(intRow, 28) = basSetData.GetHood_OEM(strHinban)
        Next
        For intRow = 1 To flexOther.Rows.Count - 1
            strHinban = Trim(CStr(flexOther(intRow, 9)))
            flexOther(intRow, 11) = basSetData.GetHood_OEM(strHinban)
        Next

        ' A count of 3 (flexSelect) or 1 (flexOther) means only fixed rows exist, and the guard
        ' keeps GetCellRange from spanning from row 3 up to row 2. Otherwise the whole refilled
        ' column gets the red style.
        If flexSelect.Rows.Count = 3 Then
        Else
            csSelect = flexSelect.Styles.Add("Red")
            csSelect.ForeColor = System.Drawing.Color.Red
            rngSelect = flexSelect.GetCellRange(3, 28, flexSelect.Rows.Count - 1, 28)
            rngSelect.Style = csSelect
        End If
        If flexOther.Rows.Count = 1 Then
        Else
            csOther = flexOther.Styles.Add("Red")
            csOther.ForeColor = System.Drawing.Color.Red
            rngOther = flexOther.GetCellRange(1, 11, flexOther.Rows.Count - 1, 11)
            rngOther.Style = csOther
        End If
    End Sub

    Private Sub flexOther_BeforeEdit(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flexOther.BeforeEdit
        Dim lngRow As Integer = eventArgs.Row
        ' Every path sets Cancel, so no flexOther cell, header or data, can be edited in place.
        If lngRow = 0 Then
            eventArgs.Cancel = True
        End If
        Select Case eventArgs.Col
            Case 0
                eventArgs.Cancel = True
            Case 1
                eventArgs.Cancel = True
            Case 14
                eventArgs.Cancel = True
            Case Else
                eventArgs.Cancel = True
        End Select
    End Sub

    Private Sub flexOther_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles flexOther.Click
        Dim lngRow As Integer = flexOther.Row
        If lngRow = 0 Then
        Else
            Select Case flexOther.Col
                Case 5
                Case 6
                Case 7
                Case 8
                Case 9
                Case 10
                Case 12
                Case 13
            End Select
        End If
    End Sub

    Private Sub flexOther_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles flexOther.DoubleClick
        Dim lngRow As Integer = flexOther.Row
        ' Row 0 is ignored. On a data row, a double-click on columns 5 to 10, 12 or 13 calls
        ' cmdHinban_Click as if cmdHinban_1 had been pressed. The Rows.Count check is a second
        ' guard for a grid with only its fixed row.
        If lngRow = 0 Then
        Else
            Select Case flexOther.Col
                Case 5, 6, 7, 8, 9, 10, 12, 13
                    If flexOther.Rows.Count = 1 Then
                    Else
                        cmdHinban_Click(cmdHinban_1, New System.EventArgs())
                    End If
            End Select
        End If
    End Sub

End Class
