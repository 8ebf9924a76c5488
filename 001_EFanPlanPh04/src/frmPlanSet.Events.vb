Option Strict Off
Option Explicit On
Partial Public Class frmPlanSet
    Inherits System.Windows.Forms.Form

    '*******************************************************************************
    '*  機能　：　フォームロード
    '*  内容　：　プランボタン配列と画面構成の設定（表示ごとの初期化は Activated）
    '*  備考：　通常はプラン図、ECOモードは仕様と機器設定を表示する
    '*******************************************************************************
    Private Sub frmPlanSet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Load runs once per form instance and only builds the button-to-plan tables and the
        ' layout; selection state is rebuilt in Activated, which is armed by the Tag value set at
        ' the end of this method.
        Dim i, j As Short

        'プランボタン配列（タブ順：第一種 11〜16、第三種 21〜26、第一種＋第三種 31〜36）
        For i = 1 To 3
            For j = 1 To 6
                ' The index runs row by row over the three tabs, e.g. i = 2, j = 3 gives index 8
                ' and button cmdPlan_23; each cmdPlan_ij must exist somewhere in the control tree
                ' because the first search result is taken.
                cmdPlan((i - 1) * 6 + j - 1) = CType(Me.Controls.Find("cmdPlan_" & i & j, True)(0), System.Windows.Forms.Button)
                ' mtblPlanNo is parallel to cmdPlan: the tens digit is the tab (ventilation type)
                ' and the units digit the button position, so index 8 holds plan 23. Later code
                ' maps between index and plan number only through this table.
                mtblPlanNo((i - 1) * 6 + j - 1) = i * 10 + j
            Next
        Next

        ' Without ECO mode the spec row (0) and equipment row (3) collapse to zero height, and the
        ' picture row (2) takes the space down to the top of panPlanDown after row 1.
        If gIni.intEcoMode = 0 Then
            tblLayPlan.RowStyles(0).Height = 0
            tblLayPlan.RowStyles(3).Height = 0
            tblLayPlan.RowStyles(2).Height = panPlanDown.Top - tblLayPlan.RowStyles(1).Height
        Else
            ' In ECO mode the picture row collapses and row 3 is sized to the equipment panel plus
            ' a 3-pixel margin. The table and the form's client height then shrink to the visible
            ' rows plus the bottom panel; the width is kept.
            tblLayPlan.RowStyles(2).Height = 0
            tblLayPlan.RowStyles(3).Height = panKiki_In.Bottom + 3
            tblLayPlan.Height = CInt(tblLayPlan.RowStyles(0).Height + tblLayPlan.RowStyles(1).Height + tblLayPlan.RowStyles(3).Height)
            Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, tblLayPlan.Height + panPlanDown.Height)
            '屋外フード色（コードは lstIro）
            cboIro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            ' Clearing first keeps the list from doubling if Load runs again. The display texts
            ' are matched to the codes in lstIro by position, so the order added here must follow
            ' lstIro's order.
            cboIro.Items.Clear()
            cboIro.Items.Add("ｼﾙﾊﾞｰ")
            cboIro.Items.Add("ﾌﾞﾗｯｸ/ｸﾞﾚｰ")
            cboIro.Items.Add("ﾌﾞﾗｳﾝ/ﾍﾞｰｼﾞｭ")
            cboIro.Items.Add("ﾎﾜｲﾄ/ｱｲﾎﾞﾘｰ")
            cboIro.Items.Add("その他")
            SetCodeFigureforList("Hood_Iro", "Code2", lstIro)
        End If

        ' This flag makes the next Activated event run its initialisation exactly once.
        Me.Tag = "Initialize"
    End Sub

    '*******************************************************************************
    '*  機能　：　フォームアクティブ
    '*  内容　：　表示のたびに現在のプラン(L_W)から選択状態を作り、そのタブのボタンを選択する
    '*******************************************************************************
    Private Sub frmPlanSet_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim intTab As Short

        ' Activated fires each time the form regains focus. Only the first activation after Load
        ' or FormClosing gets past this check, so switching windows does not overwrite a choice
        ' that has not yet been confirmed.
        If Me.Tag <> "Initialize" Then Exit Sub
        Me.Tag = ""

        ' The plan in L_W on entry is kept so that FormClosing can restore it when the dialog is
        ' not confirmed with OK.
        mintBakPlan = L_W.PlanNo
        mintSelectPlanNo = L_W.PlanNo
        mstrPlanName = L_W.PlanName
        mintSelectPlanGroupNo = L_W.PlanGroupNo
        ' A group number of 0 is treated as group 1, which also makes SetPlanButton read from
        ' gcnMstHinAutoPESDatabase.
        If mintSelectPlanGroupNo = 0 Then mintSelectPlanGroupNo = 1

        ' SetSiyouList sets the spec combo with its change handler detached, so it enables no
        ' buttons itself; SetPlanButton is called right after in both modes.
        If gIni.intEcoMode = 1 Then
            Call SetSiyouList()
            Call DispKikiBase()
        End If
        Call SetPlanButton()

        If mintSelectPlanNo = 0 Then
            lblSelectPlan.Text = ""
        Else
            lblSelectPlan.Text = GetPlanSyuName(mintSelectPlanNo) & "　" & mstrPlanName
        End If

        ' The tab comes from the tens digit, e.g. plan 23 gives Int(2.3) - 1 = 1, the second tab.
        ' Plan 0 gives -1, and anything outside 0 to 2 falls back to the first tab.
        intTab = Int(mintSelectPlanNo / 10) - 1
        If intTab < 0 Or intTab > 2 Then intTab = 0
        ' Assigning an unchanged SelectedIndex raises no change event, so in that case the tab
        ' handler is called directly.
        If tabSyurui.SelectedIndex = intTab Then
            Call tabSyurui_Click(tabSyurui, New System.EventArgs())
        Else
            tabSyurui.SelectedIndex = intTab
        End If
    End Sub

    '*******************************************************************************
    '*  機能　：　フォームを閉じる
    '*  内容　：　OK以外（キャンセル・×ボタン）は選択を元に戻す。次の表示で初期化する
    '*******************************************************************************
    Private Sub frmPlanSet_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel and the title-bar close button both arrive here without OK, so the plan number
        ' goes back to the value saved in Activated. L_W is written only by OK_Button_Click and is
        ' untouched on this path.
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            mintSelectPlanNo = mintBakPlan
        End If
        ' Re-arming the flag makes the next showing rebuild everything from L_W.
        Me.Tag = "Initialize"
    End Sub

    '*******************************************************************************
    '*  機能　：　プランボタンクリック（cmdPlan_11〜36 共通）
    '*  内容　：　プランを選択し、ボタンの強調・選択プラン名・プラン図（又は機器設定）を表示する
    '*******************************************************************************
    Private Sub cmdPlan_11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlan_11.Click, cmdPlan_12.Click, cmdPlan_13.Click, cmdPlan_14.Click, cmdPlan_15.Click, cmdPlan_16.Click, cmdPlan_21.Click, cmdPlan_22.Click, cmdPlan_23.Click, cmdPlan_24.Click, cmdPlan_25.Click, cmdPlan_26.Click, cmdPlan_31.Click, cmdPlan_32.Click, cmdPlan_33.Click, cmdPlan_34.Click, cmdPlan_35.Click, cmdPlan_36.Click
        ' One handler serves all 18 buttons; the sender is found by reference in cmdPlan, and its
        ' index selects the plan number and caption.
        Dim i As Short
        Dim intIndex As Short = -1
        Dim strFile As String = ""

        For i = 0 To 17
            If cmdPlan(i) Is eventSender Then
                intIndex = i
                Exit For
            End If
        Next
        ' A sender that is not in cmdPlan changes nothing.
        If intIndex = -1 Then Exit Sub

        mintSelectPlanNo = mtblPlanNo(intIndex)
        mstrPlanName = Trim(cmdPlan(intIndex).Text)

        ' Only the clicked button is highlighted yellow; every other button goes back to the
        ' system control colour.
        For i = 0 To 17
            If i = intIndex Then
                cmdPlan(i).BackColor = System.Drawing.Color.Yellow
            Else
                cmdPlan(i).BackColor = System.Drawing.SystemColors.Control
            End If
        Next
        lblSelectPlan.Text = GetPlanSyuName(mintSelectPlanNo) & "　" & mstrPlanName

        ' Without ECO mode the picture file is Plan<plan number> in the picture folder, with .jpg
        ' tried before .bmp. For example, plan 23 looks for "<folder>\Plan23.jpg" first, and the
        ' preview is filled white when neither file exists.
        If gIni.intEcoMode = 0 Then
            'プラン図（PictFolder\Plan<プランNo>.jpg／.bmp）。無い時は白紙
            For Each strExt As String In New String() {".jpg", ".bmp"}
                If System.IO.File.Exists(gIni.strPictFolder & "\Plan" & mintSelectPlanNo & strExt) Then
                    strFile = gIni.strPictFolder & "\Plan" & mintSelectPlanNo & strExt
                    Exit For
                End If
            Next
            ' A picture that cannot be read leaves the preview blank.
            On Error Resume Next
            If strFile = "" Then
                leadPlan.Fill(CUInt(RGB(255, 255, 255)))
            Else
                leadPlan.Load(strFile, 24, 1, 1)
            End If
            On Error GoTo 0
        Else
            ' In ECO mode, clicking a plan enables the equipment frames that this plan allows.
            Call SetKikiControl()
        End If
    End Sub

    '*******************************************************************************
    '*  機能　：　OK
    '*  内容　：　選択プランを L_W・tblPlan・メイン画面の表示に反映する（ECOモードは機器設定も）
    '*******************************************************************************
    Private Sub OK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_Button.Click
        Dim strPtn As String

        ' Plan 0 means nothing is selected, so the dialog stays open and nothing is saved.
        If mintSelectPlanNo = 0 Then
            MsgBox("換気システムプランを選択して下さい。", MsgBoxStyle.Exclamation, "プラン設定")
            Exit Sub
        End If

        L_W.PlanNo = mintSelectPlanNo
        L_W.PlanName = mstrPlanName
        L_W.PlanGroupNo = mintSelectPlanGroupNo
        ' UpdateKikiBase reads which frames SetKikiControl enabled for the chosen plan, so it has
        ' to run while the controls still hold the user's choices.
        If gIni.intEcoMode = 1 Then Call UpdateKikiBase()

        'tblPlan は1件
        gcmd.Parameters.Clear()
        ' tblPlan is kept at a single row by deleting everything before the insert. The ?
        ' placeholders are positional, so the values are added in column order.
        gcmd.CommandText = "DELETE FROM tblPlan"
        gcmd.ExecuteNonQuery()
        gcmd.CommandText = "INSERT INTO tblPlan (PlanNo, PlanName, PlanNameEdit, PlanGroupNo) VALUES (?, ?, ?, ?)"
        gcmd.Parameters.AddWithValue("PlanNo", L_W.PlanNo)
        gcmd.Parameters.AddWithValue("PlanName", L_W.PlanName)
        ' The editable plan name starts out equal to the plan name.
        gcmd.Parameters.AddWithValue("PlanNameEdit", L_W.PlanName)
        gcmd.Parameters.AddWithValue("PlanGroupNo", L_W.PlanGroupNo)
        gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()

        'メイン画面のプラン表示
        frmMain.lblStatic6_21.Text = L_W.PlanName
        frmMain.lblStatic6_10.Text = GetPlanSyuName(L_W.PlanNo)
        ' Only plans with tens digit 1 show fraRASA. For all other plans the frame is hidden and
        ' optRASA_1 is forced on.
        If Int(L_W.PlanNo / 10) = 1 Then
            frmMain.fraRASA.Visible = True
        Else
            frmMain.fraRASA.Visible = False
            frmMain.optRASA_1.Checked = True
        End If
        If gIni.intEcoMode = 1 Then
            ' The spec name is shown on the main form in full-width parentheses, or blank when the
            ' combo is empty.
            strPtn = Trim(cboSiyou.Text)
            If strPtn = "" Then
                frmMain.lblPtn.Text = ""
            Else
                frmMain.lblPtn.Text = "（" & strPtn & "）"
            End If
        End If

        ' DialogResult is set before Close so that FormClosing keeps the new selection instead of
        ' restoring the saved one.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel_Button.Click
        ' With DialogResult set to Cancel, FormClosing restores the saved plan number.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '*******************************************************************************
    '*  機能　：　仕様（プラングループ）変更
    '*******************************************************************************
    Private Sub cboSiyou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSiyou.SelectedIndexChanged
        Dim intIndex As Short

        ' An index of -1 occurs when the combo is cleared or has no match, and it is ignored.
        If cboSiyou.SelectedIndex < 0 Then Exit Sub
        mintSelectPlanGroupNoSelectIndex = cboSiyou.SelectedIndex
        ' lstSiyou holds the group numbers as strings at the same indexes as the names in
        ' cboSiyou, so the selected index converts directly to a group number.
        mintSelectPlanGroupNo = CShort(lstSiyou.Items(cboSiyou.SelectedIndex))
        Call SetPlanButton()
        '選択中のプランがこの仕様に無い時は選択を外す
        If mintSelectPlanNo <> 0 Then
            ' The current plan is kept only if its button is enabled in the new group; otherwise
            ' the selection and its label are cleared.
            intIndex = Array.IndexOf(mtblPlanNo, mintSelectPlanNo)
            If intIndex >= 0 AndAlso cmdPlan(intIndex).Enabled Then
                Call tabSyurui_Click(tabSyurui, New System.EventArgs())
            Else
                mintSelectPlanNo = 0
                mstrPlanName = ""
                lblSelectPlan.Text = ""
            End If
        End If
    End Sub

    '*******************************************************************************
    '*  機能　：　Q-hi と屋外フードのFDを連動させる
    '*******************************************************************************
    Private Sub optFD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFD_0.CheckedChanged, optFD_1.CheckedChanged, optQhiFD_0.CheckedChanged, optQhiFD_1.CheckedChanged
        ' This handler keeps the Q-hi FD pair and the hood FD pair in step by their last name
        ' character, e.g. checking optQhiFD_1 checks optFD_1. Unchecking events are ignored, and
        ' the echo event from the partner finds its own partner already checked, so the exchange
        ' stops after one round.
        Dim opt As System.Windows.Forms.RadioButton = eventSender
        If opt.Checked = False Then Exit Sub
        If opt.Name.StartsWith("optQhiFD") Then
            Call SetOptNo("optFD", CShort(opt.Name.Substring(opt.Name.Length - 1)))
        Else
            Call SetOptNo("optQhiFD", CShort(opt.Name.Substring(opt.Name.Length - 1)))
        End If
    End Sub

    '*******************************************************************************
    '*  機能　：　プランボタンの使用可否（仕様の tblHinHoodControl にあるプランのみ）と強調の解除
    '*******************************************************************************
    Private Sub SetPlanButton()
        Dim i, intPlanNo As Short

        ' Every button is disabled and un-highlighted first, so only plans listed for the group
        ' end up usable.
        For i = 0 To 17
            cmdPlan(i).Enabled = False
            cmdPlan(i).BackColor = System.Drawing.SystemColors.Control
        Next
        ' Group 1 reads from gcnMstHinAutoPESDatabase and every other group from
        ' gcnMstHinAutoSPDatabase.
        If mintSelectPlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        gcmdMstHinAuto.Parameters.Clear()
        gcmdMstHinAuto.CommandText = "select * from tblHinHoodControl WHERE GroupNo=? ORDER BY ButtonNo"
        gcmdMstHinAuto.Parameters.AddWithValue("GroupNo", mintSelectPlanGroupNo)
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        Do While gdbRDMstHinAuto.Read
            ' A ButtonNo that matches no entry in mtblPlanNo enables nothing, and duplicate rows
            ' just enable the same button again.
            intPlanNo = CIntSafty(gdbRDMstHinAuto("ButtonNo").ToString)
            For i = 0 To 17
                If mtblPlanNo(i) = intPlanNo Then cmdPlan(i).Enabled = True
            Next
        Loop
        ' The shared reader is closed before the shared command is reused elsewhere, and the
        ' parameters are cleared for the next caller.
        gdbRDMstHinAuto.Close()
        gcmdMstHinAuto.Parameters.Clear()
    End Sub

    '*******************************************************************************
    '*  機能　：　換気種別名（プランNoの10の位）
    '*******************************************************************************
    Private Function GetPlanSyuName(ByVal intPlanNo As Short) As String
        ' The type name comes from the tens digit, e.g. 31 gives Int(3.1) = 3, "第一種 + 第三種". Plans
        ' 0 to 9 give an empty name.
        Select Case Int(intPlanNo / 10)
            Case 1
                GetPlanSyuName = "第一種"
            Case 2
                GetPlanSyuName = "第三種"
            Case 3
                GetPlanSyuName = "第一種 + 第三種"
            Case Else
                GetPlanSyuName = ""
        End Select
    End Function

    '*******************************************************************************
    '*  機能　：　仕様一覧（tblHinGroupName_ACHRate：PES と Sirocco PAC）
    '*******************************************************************************
    Private Sub SetSiyouList()
        Dim i As Short

        ' Both lists are rebuilt together because their indexes must stay aligned.
        cboSiyou.Items.Clear()
        lstSiyou.Items.Clear()
        gcmdMstHinAuto.Parameters.Clear()
        For Each cn As System.Data.OleDb.OleDbConnection In New System.Data.OleDb.OleDbConnection() {gcnMstHinAutoPESDatabase, gcnMstHinAutoSPDatabase}
            ' A connection that is not open is skipped, so its specs are simply absent from the
            ' combo.
            If cn.State <> ConnectionState.Open Then Continue For
            gcmdMstHinAuto.Connection = cn
            gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate WHERE SetFlg<>2 ORDER BY GroupNo,RecNo"
            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
            Do While gdbRDMstHinAuto.Read
                i = CIntSafty(gdbRDMstHinAuto("GroupNo").ToString)
                '仕様 1 は PES、2 以上は Sirocco PAC のマスタのみ
                If (cn Is gcnMstHinAutoPESDatabase) <> (i = 1) Then Continue Do
                ' Rows arrive ordered by GroupNo then RecNo, so each group appears once, named
                ' from its lowest RecNo row.
                If lstSiyou.Items.Contains(CStr(i)) Then Continue Do
                lstSiyou.Items.Add(CStr(i))
                cboSiyou.Items.Add(Trim(gdbRDMstHinAuto("GroupName").ToString))
            Loop
            gdbRDMstHinAuto.Close()
        Next
        ' The handler is not wanted while the list is rebuilt, so the index is set directly.
        RemoveHandler cboSiyou.SelectedIndexChanged, AddressOf cboSiyou_SelectedIndexChanged
        ' If the current group is not listed, IndexOf returns -1 and the combo is left with no
        ' selection.
        cboSiyou.SelectedIndex = lstSiyou.Items.IndexOf(CStr(mintSelectPlanGroupNo))
        AddHandler cboSiyou.SelectedIndexChanged, AddressOf cboSiyou_SelectedIndexChanged
        mintSelectPlanGroupNoSelectIndex = cboSiyou.SelectedIndex
    End Sub

    '*******************************************************************************
    '*  機能　：　選択プランで設定できる機器項目（tblHinHoodControl の表示フラグ）
    '*******************************************************************************
    Private Sub SetKikiControl()
        Dim intQhiType As Short = 0

        ' All frames start disabled, so a plan with no row in tblHinHoodControl has no editable
        ' equipment.
        fra_Qhi.Enabled = False
        fra_Hood.Enabled = False
        fra_VB.Enabled = False
        fra_Iro.Enabled = False
        fra_HiLo.Enabled = False
        fra_In.Enabled = False
        If mintSelectPlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        gcmdMstHinAuto.Parameters.Clear()
        gcmdMstHinAuto.CommandText = "select * from tblHinHoodControl WHERE GroupNo=? AND ButtonNo=? ORDER BY GroupNo,ButtonNo"
        gcmdMstHinAuto.Parameters.AddWithValue("GroupNo", mintSelectPlanGroupNo)
        gcmdMstHinAuto.Parameters.AddWithValue("ButtonNo", mintSelectPlanNo)
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        ' If several rows match, the last one read decides. The VB and colour frames follow the
        ' hood frame, and gpIn_HiLo follows optAirInType_1.
        Do While gdbRDMstHinAuto.Read
            fra_Qhi.Enabled = (CIntSafty(gdbRDMstHinAuto("QhiDisp").ToString) = 1)
            fra_Hood.Enabled = (CIntSafty(gdbRDMstHinAuto("HoodDisp").ToString) = 1)
            fra_VB.Enabled = fra_Hood.Enabled
            fra_Iro.Enabled = fra_Hood.Enabled
            fra_HiLo.Enabled = (CIntSafty(gdbRDMstHinAuto("HiLoDisp").ToString) = 1)
            fra_In.Enabled = (CIntSafty(gdbRDMstHinAuto("AirInDisp").ToString) = 1)
            optAirInType_0.Enabled = (CIntSafty(gdbRDMstHinAuto("AirInDispN").ToString) = 1)
            optAirInType_1.Enabled = (CIntSafty(gdbRDMstHinAuto("AirInDispF").ToString) = 1)
            gpIn_HiLo.Enabled = optAirInType_1.Enabled
            optAirInType_2.Enabled = (CIntSafty(gdbRDMstHinAuto("SlitDisp").ToString) = 1)
        Loop
        gdbRDMstHinAuto.Close()

        'Q-hiタイプは A2,V と W,X,KW の系列ごと（系列はプランの Q-hi 設定 tblHinHoodControl_Qhi_D）
        gcmdMstHinAuto.CommandText = "select * from tblHinHoodControl_Qhi_D WHERE GroupNo=? AND ButtonNo=? ORDER BY GroupNo,ButtonNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        Do While gdbRDMstHinAuto.Read
            ' The last row read supplies the type; with no row it stays 0.
            intQhiType = CIntSafty(gdbRDMstHinAuto("QhiType").ToString)
        Loop
        gdbRDMstHinAuto.Close()
        gcmdMstHinAuto.Parameters.Clear()
        ' Types 0 and 1 are shown when the plan's type is below 2, and types 2 to 4 when it is 2
        ' or more.
        optQhiType_0.Visible = (intQhiType < 2)
        optQhiType_1.Visible = (intQhiType < 2)
        optQhiType_2.Visible = (intQhiType >= 2)
        optQhiType_3.Visible = (intQhiType >= 2)
        optQhiType_4.Visible = (intQhiType >= 2)
        '選択中のタイプが他の系列の時はプランのタイプにする
        If GetOptNo("optQhiType") <> 9 And (GetOptNo("optQhiType") >= 2) <> (intQhiType >= 2) Then Call SetOptNo("optQhiType", intQhiType)
    End Sub

    '*******************************************************************************
    '*  機能　：　機器設定の表示（常時 KikiBaseFlgNew(0)。9 は未設定で表示しない）
    '*******************************************************************************
    Private Sub DispKikiBase()
        ' Each option group is loaded from the stored settings, and a stored 9 leaves that group
        ' as it was. The colour is set only when its code is in lstIro.
        With KikiBaseFlgNew(0)
            SetOptNo("optQhiType", .QhiType)
            SetOptNo("optQhiHiLo", .QhiHiLo)
            SetOptNo("optQhiFD", .QhiFD)
            SetOptNo("optQhiZai", .QhiZai)
            SetOptNo("optQhiShape", .QhiShape)
            SetOptNo("optFD", .FD_EA)
            SetOptNo("optZai", .Zai_EA)
            SetOptNo("optShape", .Shape_EA)
            SetOptNo("optUse", .Use_EA)
            SetOptNo("optGarari", .Garari_EA)
            SetOptNo("optAmi", .Ami_EA)
            SetOptNo("optVB", .VB_EA)
            SetOptNo("optHiLo", .HiLo)
            SetOptNo("optAirInType", .AirInType)
            SetOptNo("optAirInHiLo", .AirInHiLo)
            If lstIro.Items.Contains(.Iro_EA) Then cboIro.SelectedIndex = lstIro.Items.IndexOf(.Iro_EA)
        End With
    End Sub

    '*******************************************************************************
    '*  機能　：　機器設定を常時 KikiBaseFlgNew(0) に反映（設定できる項目の選択されたもの。フードは排気・給気とも）
    '*******************************************************************************
    Private Sub UpdateKikiBase()
        ' Only groups whose frame is enabled for the chosen plan are written, so disabled items
        ' keep their stored values. Each hood choice goes into both the _EA and _OA fields.
        With KikiBaseFlgNew(0)
            If fra_Qhi.Enabled Then
                SetChosen(.QhiType, GetOptNo("optQhiType"))
                SetChosen(.QhiHiLo, GetOptNo("optQhiHiLo"))
                SetChosen(.QhiFD, GetOptNo("optQhiFD"))
                SetChosen(.QhiZai, GetOptNo("optQhiZai"))
                SetChosen(.QhiShape, GetOptNo("optQhiShape"))
            End If
            If fra_Hood.Enabled Then
                SetChosen(.FD_EA, GetOptNo("optFD"))
                SetChosen(.FD_OA, GetOptNo("optFD"))
                SetChosen(.Zai_EA, GetOptNo("optZai"))
                SetChosen(.Zai_OA, GetOptNo("optZai"))
                SetChosen(.Shape_EA, GetOptNo("optShape"))
                SetChosen(.Shape_OA, GetOptNo("optShape"))
                SetChosen(.Use_EA, GetOptNo("optUse"))
                SetChosen(.Use_OA, GetOptNo("optUse"))
                SetChosen(.Garari_EA, GetOptNo("optGarari"))
                SetChosen(.Garari_OA, GetOptNo("optGarari"))
                SetChosen(.Ami_EA, GetOptNo("optAmi"))
                SetChosen(.Ami_OA, GetOptNo("optAmi"))
                SetChosen(.VB_EA, GetOptNo("optVB"))
                SetChosen(.VB_OA, GetOptNo("optVB"))
                ' The bounds check keeps the cboIro index inside lstIro, whose codes sit at the
                ' same positions.
                If cboIro.SelectedIndex >= 0 And cboIro.SelectedIndex < lstIro.Items.Count Then
                    .Iro_EA = lstIro.Items(cboIro.SelectedIndex)
                    .Iro_OA = .Iro_EA
                End If
            End If
            If fra_HiLo.Enabled Then SetChosen(.HiLo, GetOptNo("optHiLo"))
            If fra_In.Enabled Then
                SetChosen(.AirInType, GetOptNo("optAirInType"))
                SetChosen(.AirInHiLo, GetOptNo("optAirInHiLo"))
            End If
        End With
    End Sub

    Private Sub SetChosen(ByRef intTarget As Short, ByVal intNo As Short)
        ' A value of 9 from GetOptNo means no button is checked, so the stored setting is kept.
        If intNo <> 9 Then intTarget = intNo
    End Sub

    '*******************************************************************************
    '*  機能　：　オプションボタン群（名前_番号、番号＝コード。形状のカクピタ optShape_9 はコード71）
    '*******************************************************************************
    Private Function GetOptNo(ByVal strName As String) As Short
        Dim i As Short
        Dim ctl() As System.Windows.Forms.Control

        ' The function searches Panel1 recursively for strName_0 to strName_9 and returns the
        ' suffix of the first checked button. It returns 9 when none is checked, and a checked _9
        ' button also returns 9 in every group except optShape.
        GetOptNo = 9
        For i = 0 To 9
            ctl = Panel1.Controls.Find(strName & "_" & i, True)
            If ctl.Length > 0 Then
                If CType(ctl(0), System.Windows.Forms.RadioButton).Checked Then
                    GetOptNo = i
                    ' optShape_9 stands for code 71, which SetOptNo maps back to the _9 button.
                    If strName = "optShape" And i = 9 Then GetOptNo = 71
                    Exit Function
                End If
            End If
        Next
    End Function

    Private Sub SetOptNo(ByVal strName As String, ByVal intNo As Short)
        Dim ctl() As System.Windows.Forms.Control

        ' A stored 9 means no setting, and the group is left as it is. A missing button also
        ' changes nothing, while checking a radio button unchecks the others in its container.
        If intNo = 9 Then Exit Sub
        If strName = "optShape" And intNo = 71 Then intNo = 9
        ctl = Panel1.Controls.Find(strName & "_" & intNo, True)
        If ctl.Length > 0 Then CType(ctl(0), System.Windows.Forms.RadioButton).Checked = True
    End Sub
End Class
