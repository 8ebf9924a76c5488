' Fills the hood and fan attribute combo boxes for the part-number form, then preselects their
' entries from the base equipment data. It also handles the checkboxes that rebuild the
' equipment-type list from tblHinDisplayList_ND, looks up the louver part number for the chosen
' body, and gates the duct-extension dialog. Each visible combo is paired with a hidden list box
' filled in the same order, so a combo index maps to its numeric code in the list. The shared
' commands and readers (gcmdMstHinAuto, gdbRDMstHinAuto, gcmdMst, gdbRDMst) are reused by several
' methods, and each reader is closed before the command is pointed at another query.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the material, shape and use lists and sets the louver, net and FYVB defaults for
    ''' part kind intQhi. Kinds 0, 2 and 3 share one layout, and kind 1 has its own shorter lists.
    ''' Defaults are chosen first, and only kind 0 and kind 1 then override them from stored base
    ''' data.
    ''' </summary>
    Private Sub SetHoodComboList(ByRef intQhi As Short)
        Dim intInc As Short
        Dim intKikiFlg_N As Integer
        Dim intInOut As Short

        ' intInOut stays 0 unless the form is in the START state, so mtargetKikiBaseInout is then
        ' read at index 0.
        intKikiFlg_N = 0
        intInOut = 0
        ' In the START state the flag comes from the hidden lstKikiFlg_N row at the same index as
        ' the selected equipment type, so cboKikiSyu must have a valid selection here or Items()
        ' will raise.
        If Me.Tag = "START" Then
            intKikiFlg_N = basCommon.CLngSafty(Me.lstKikiFlg_N.Items(Me.cboKikiSyu.SelectedIndex))
            intInOut = basKikiFlg_N.GetInOut(intKikiFlg_N)
            ' A GetInOut result of 2 is folded into 0 and, for every kind except 1, a result of 3
            ' is folded into 1. Kind 1 keeps 3, but its branch reads mTarKikiBaseFlg rather than
            ' mtargetKikiBaseInout.
            If intInOut = 2 Then intInOut = 0
            If Not intQhi = 1 Then
                If intInOut = 3 Then intInOut = 1
            End If
        End If

        ' Cases 0, 2 and 3 turn the use, louver and net controls back on because case 1 hides
        ' them, so switching kinds restores them.
        Select Case intQhi
            Case 0, 2, 3 '''本体              , 排気フード              , 給気フード
                '=== 材質 ===================================================================   
                With Me.cboZaisitu
                    .Items.Clear()
                    .Items.Add("(未指定)")          ''''------->Add Index
                    .Items.Add("ｱﾙﾐ")               ''''------->Add Index
                    .Items.Add("ｽﾃﾝﾚｽ")             ''''------->Add Index
                    .Items.Add("鋼板")              ''''------->Add Index
                    .Items.Add("樹脂")              ''''------->Add Index
                    .Items.Add("その他")            ''''------->Add Index
                End With
                ' lstZaiCode must stay in step with cboZaisitu: index 0 is "(未指定)" with code -1,
                ' and index 3, for example, holds code 2 for "鋼板".
                With Me.lstZaiCode
                    .Items.Clear()
                    .Items.Add(-1)              ''''------->Add Index
                    .Items.Add(0)               ''''------->Add Index
                    .Items.Add(1)               ''''------->Add Index
                    .Items.Add(2)               ''''------->Add Index
                    .Items.Add(3)               ''''------->Add Index
                    .Items.Add(4)               ''''------->Add Index
                End With
                ' The body defaults to the second entry, and both hoods default to "(未指定)".
                Select Case intQhi
                    Case 0
                        Me.cboZaisitu.SelectedIndex = 1
                    Case 2
                        Me.cboZaisitu.SelectedIndex = 0
                    Case 3
                        Me.cboZaisitu.SelectedIndex = 0
                End Select
                '''<---2011.03.17 Add へ
                If intQhi = 0 Then
                    ' Any other value scans codes from index 1 and selects the first matching
                    ' entry. The -1 at index 0 is never compared, and a value with no matching
                    ' code keeps the default set above.
                    If mtargetKikiBaseInout(intInOut).Zai >= cboZaisitu.Items.Count Then
                        'nop
                    Else
                        For intInc = 1 To Me.lstZaiCode.Items.Count - 1
                            If mtargetKikiBaseInout(intInOut).Zai = basCommon.CIntSafty(lstZaiCode.Items(intInc)) Then
                                Me.cboZaisitu.SelectedIndex = intInc
                                Exit For '<---2011.03.17 Add
                            End If
                        Next
                    End If
                End If
                '''<---2011.03.17 Add へ
                '=== 形式 ===================================================================
                With Me.cboShape
                    .Items.Clear()
                    .Items.Add("(未指定)")          ''''------->Add Index
                    .Items.Add("深形")              ''''------->Add Index
                    .Items.Add("丸形")              ''''------->Add Index
                    .Items.Add("ﾍﾞﾝﾄｷｬｯﾌﾟ")        ''''------->Add Index
                    .Items.Add("ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有)")    ''''------->Add Index
                    .Items.Add("ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)")    ''''------->Add Index
                    .Items.Add("ｶｸﾋﾟﾀ")            ''''------->Add Index
                    .Items.Add("防風板ﾌﾗｯﾄ")       ''''------->Add Index
                    .Items.Add("防風板ﾌﾗｯﾄ(覆い付)") ''''------->Add Index
                    .Items.Add("角形")              ''''------->Add Index
                    .Items.Add("その他")                ''''------->Add Index
                End With
                ' Shape codes are not in display order. For example, a stored Shape of 7 matches
                ' index 5, "ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)", and 71 matches index 6.
                With Me.lstShapeCode
                    .Items.Clear()
                    .Items.Add(-1)              ''''------->Add Index
                    .Items.Add(0)               ''''------->Add Index
                    .Items.Add(1)               ''''------->Add Index
                    .Items.Add(5)               ''''------->Add Index
                    .Items.Add(2)               ''''------->Add Index
                    .Items.Add(7)               ''''------->Add Index
                    .Items.Add(71)              ''''------->Add Index
                    .Items.Add(3)               ''''------->Add Index
                    .Items.Add(8)               ''''------->Add Index
                    .Items.Add(4)               ''''------->Add Index
                    .Items.Add(6)               ''''------->Add Index
                End With
                Select Case intQhi
                    Case 0
                        Me.cboShape.SelectedIndex = 1
                    Case 2
                        ' Both hood kinds default to the last entry, "その他", whose code is 6.
                        Me.cboShape.SelectedIndex = Me.cboShape.Items.Count - 1
                    Case 3
                        Me.cboShape.SelectedIndex = Me.cboShape.Items.Count - 1
                End Select
                '''<---2011.03.17 Add へ
                If intQhi = 0 Then
                    ' A negative Shape keeps the default. Any other value that matches no code
                    ' also leaves the default in place.
                    If mtargetKikiBaseInout(intInOut).Shape < 0 Then
                        'nop
                    Else
                        For intInc = 1 To Me.lstShapeCode.Items.Count - 1
                            If mtargetKikiBaseInout(intInOut).Shape = basCommon.CIntSafty(lstShapeCode.Items(intInc)) Then
                                Me.cboShape.SelectedIndex = intInc
                                Exit For '<---2011.03.17 Add
                            End If
                        Next
                    End If
                End If
                '''<---2011.03.17 Add へ
                Me.lblUse.Visible = True
                ' The eco-mode entry "軒天" is inserted before "その他" in both cboUse and lstUseCode,
                ' so the two lists stay aligned whichever mode is set.
                Me.cboUse.Visible = True
                '=== 用途 ===================================================================
                With Me.cboUse
                    .Items.Clear()
                    .Items.Add("(未指定)")  ''''------->Add Index
                    .Items.Add("標準")      ''''------->Add Index
                    .Items.Add("防音")      ''''------->Add Index
                    .Items.Add("薄壁")      ''''------->Add Index
                    .Items.Add("平形")      ''''------->Add Index
                    .Items.Add("寒冷地")    ''''------->Add Index
                    If basFanPlanning.gIni.intEcoMode = 1 Then
                        .Items.Add("軒天")      ''''------->Add Index
                    End If
                    .Items.Add("その他")    ''''------->Add Index
                End With
                With Me.lstUseCode
                    .Items.Clear()
                    .Items.Add(-1)  ''''------->Add Index
                    .Items.Add(0)   ''''------->Add Index
                    .Items.Add(1)   ''''------->Add Index
                    .Items.Add(2)   ''''------->Add Index
                    .Items.Add(6)   ''''------->Add Index
                    .Items.Add(7)   ''''------->Add Index
                    If basFanPlanning.gIni.intEcoMode = 1 Then
                        .Items.Add(3)   ''''------->Add Index
                    End If
                    .Items.Add(5)   ''''------->Add Index
                End With

                ' The hood defaults point at "その他". With eco mode 1 the list has eight entries, so
                ' that entry is index 7, and without it the list has seven, so it is index 6.
                Select Case intQhi
                    Case 0
                        cboUse.SelectedIndex = 1
                    Case 2
                        If basFanPlanning.gIni.intEcoMode = 1 Then
                            Me.cboUse.SelectedIndex = 7
                        Else
                            Me.cboUse.SelectedIndex = 6
                        End If
                    Case 3
                        If basFanPlanning.gIni.intEcoMode = 1 Then
                            Me.cboUse.SelectedIndex = 7
                        Else
                            Me.cboUse.SelectedIndex = 6
                        End If
                End Select
                '''<---2011.03.17 Add へ
                If intQhi = 0 Then
                    ' Example: a stored Use of 6 matches lstUseCode index 4, so "平形" is selected.
                    ' Code 3 can only match when eco mode added it.
                    If mtargetKikiBaseInout(intInOut).Use < 0 Then
                        'nop
                    Else
                        For intInc = 1 To Me.lstUseCode.Items.Count - 1
                            If mtargetKikiBaseInout(intInOut).Use = basCommon.CIntSafty(lstUseCode.Items(intInc)) Then
                                Me.cboUse.SelectedIndex = intInc
                                Exit For '<---2011.03.17 Add
                            End If
                        Next
                    End If
                End If
                '''<---2011.03.17 Add へ
                Me.lblGarari.Visible = True
                Me.gboxGarari.Visible = True
                '=== ガラリ ===================================================================
                Select Case intQhi
                    ' The body defaults to optGarari_1 and the hoods to optGarari_0. A stored
                    ' Garari of 0 or 1 then overrides the body's default, and any other value
                    ' leaves it as is.
                    Case 0
                        optGarari_1.Checked = True
                    Case 2
                        optGarari_0.Checked = True
                    Case 3
                        optGarari_0.Checked = True
                End Select
                If intQhi = 0 Then '''本体
                    Select Case mtargetKikiBaseInout(intInOut).Garari
                        Case 0
                            optGarari_0.Checked = True
                        Case 1
                            optGarari_1.Checked = True
                    End Select
                End If
                '''<---2011.03.17 Add へ
                Me.lblAmi.Visible = True
                Me.gboxAmi.Visible = True
                '=== 網 ===================================================================
                Select Case intQhi
                    Case 0
                        optAmi_0.Checked = True
                    Case 2
                        optAmi_0.Checked = True
                    Case 3
                        optAmi_0.Checked = True
                End Select
                If intQhi = 0 Then '''本体
                    ' Stored Ami values 1 and 2 both check optAmi_1, 0 checks optAmi_0, and
                    ' anything else keeps optAmi_0 from the default above.
                    Select Case mtargetKikiBaseInout(intInOut).Ami
                        Case 0
                            optAmi_0.Checked = True
                        Case 1, 2
                            optAmi_1.Checked = True
                    End Select
                End If
                '''<---2011.03.17 Add へ
                '=== FYVB ===================================================================
                If intQhi = 2 Or intQhi = 3 Then
                    ' cboFYVB is not filled here, so it must already hold its items. For hoods the
                    ' last item is picked, and for the body the stored VB is used directly as the
                    ' index when it is below the item count.
                    Me.cboFYVB.SelectedIndex = Me.cboFYVB.Items.Count - 1
                ElseIf intQhi = 0 Then '''本体
                    If mtargetKikiBaseInout(intInOut).VB >= cboFYVB.Items.Count Then
                    Else
                        Me.cboFYVB.SelectedIndex = mtargetKikiBaseInout(intInOut).VB
                    End If
                End If
                '<---2011.03.17 Add へ
            Case 1  '''有圧換気扇
                '=== 材質 ===================================================================
                With Me.cboZaisitu
                    .Items.Clear()
                    .Items.Add("(未指定)")  ''''------->Add Index
                    .Items.Add("樹脂")      ''''------->Add Index
                    .Items.Add("ｽﾃﾝﾚｽ")    ''''------->Add Index
                End With
                With Me.lstZaiCode
                    .Items.Clear()
                    .Items.Add(-1)  ''''------->Add Index
                    .Items.Add(3)   ''''------->Add Index
                    .Items.Add(1)   ''''------->Add Index
                End With
                ' For the fan the second entry "樹脂", code 3, is the default before the stored
                ' QhiZai is looked up.
                Me.cboZaisitu.SelectedIndex = 1
                '''<---2011.03.17 Add へ
                If mTarKikiBaseFlg.QhiZai >= cboZaisitu.Items.Count Then
                    'nop
                Else
                    ' Same lookup as for the body, but the value comes from
                    ' mTarKikiBaseFlg.QhiZai. For example, 1 selects index 2, "ｽﾃﾝﾚｽ".
                    For intInc = 1 To Me.lstZaiCode.Items.Count - 1
                        If mTarKikiBaseFlg.QhiZai = basCommon.CIntSafty(lstZaiCode.Items(intInc)) Then
                            Me.cboZaisitu.SelectedIndex = intInc
                            Exit For '<---2011.03.17 Add
                        End If
                    Next
                End If
                '''<---2011.03.17 Add へ
                '=== 形式 ===================================================================
                With Me.cboShape
                    .Items.Clear()
                    .Items.Add("(未指定)")  ''''------->Add Index
                    .Items.Add("丸形")      ''''------->Add Index
                    .Items.Add("角形")      ''''------->Add Index
                End With
                With Me.lstShapeCode
                    .Items.Clear()
                    .Items.Add(-1)  ''''------->Add Index
                    .Items.Add(0)   ''''------->Add Index
                    .Items.Add(4)   ''''------->Add Index
                End With

                Me.cboShape.SelectedIndex = 1
                '<---2011.03.17 Add へ
                If mTarKikiBaseFlg.QhiShape < 0 Then
                    'nop
                Else
                    ' A QhiShape that equals a code selects that entry. A QhiShape of 1, which is
                    ' not in this list, is sent to the entry whose code is 4, "角形", and other
                    ' unmatched values keep "丸形".
                    For intInc = 1 To Me.lstShapeCode.Items.Count - 1
                        If mTarKikiBaseFlg.QhiShape = basCommon.CIntSafty(lstShapeCode.Items(intInc)) Then
                            Me.cboShape.SelectedIndex = intInc : Exit For
                        ElseIf mTarKikiBaseFlg.QhiShape = 1 AndAlso basCommon.CIntSafty(lstShapeCode.Items(intInc)) = 4 Then '暫定
                            Me.cboShape.SelectedIndex = intInc : Exit For
                        End If
                    Next
                End If
                '<---2011.03.17 Add へ
                Me.lblUse.Visible = False
                ' The fan has no use, louver or net attributes, so their labels and groups are
                ' hidden until a kind 0, 2 or 3 call shows them again.
                Me.cboUse.Visible = False
                Me.lblGarari.Visible = False
                Me.gboxGarari.Visible = False
                Me.lblAmi.Visible = False
                Me.gboxAmi.Visible = False
        End Select
    End Sub

#Region "P3グレードでのみ使用"
    ''' <summary>
    ''' Opens the duct-extension dialog only when the body part's shape number allows it. Otherwise
    ''' it warns, with a different message when no body part number is set.
    ''' </summary>
    Private Sub cmdDuctExten_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDuctExten.Click
        Dim intKikiFlg_N As Integer
        Dim sHinbanShapeNo As String
        Dim intSW As Short

        intKikiFlg_N = GetKikiFlg_N(Trim(Me.lblHinban(0).Text))
        sHinbanShapeNo = GetKikiShapeNo(intKikiFlg_N)

        intSW = 0
        ' "S3" is always allowed, while "K3" and "K4" are allowed only when gintHinbanSw is 1. Any
        ' other shape number, including one from an empty part number, leaves intSW at 0.
        Select Case sHinbanShapeNo
            Case "S3"
                intSW = 1
            Case "K3", "K4"
                If gintHinbanSw = 1 Then intSW = 1
        End Select
        If intSW = 1 Then
            ' The dialog is shown modally and disposed after it closes.
            frmDuctExtension.ShowDialog()
            frmDuctExtension.Dispose()
        Else
            If Trim(Me.lblHinban(0).Text) = "" Then
                Call MsgBox("本体品番が設定されていません。" & vbCrLf & "本体品番を選択して下さい。", vbExclamation, "ダクト延長設定")
            Else
                Call MsgBox("現在設定されている本体品番は「ダクト延長設定」できません。" & vbCrLf & "本体品番を選択して下さい。", vbExclamation, "ダクト延長設定")
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Reloads the equipment-type combo and its four hidden parallel lists from the display list,
    ''' using group 1 when the box is checked and the current PlanGroupNo otherwise. It then tries
    ''' to reselect the previous text.
    ''' </summary>
    Private Sub chkKikiListPes_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkKikiListPes.CheckedChanged
        Dim intInc As Short
        Dim intJInc As Short
        Dim intNodeNo_Chg As Short
        Dim intKikiFlg_N As Integer
        Dim intKikiType As Short
        Dim strNodeName As String
        Dim strNodeNameBuf As String
        Dim intHoodCtrl As Short
        Dim intPlanGroupNo_Chg As Short
        Dim strKikiSyuText As String
        Dim intSW_ON_OFF As Short

        strNodeName = ""
        intKikiFlg_N = 0
        intNodeNo_Chg = 0
        strNodeNameBuf = ""
        intHoodCtrl = 0
        intSW_ON_OFF = 0
        intPlanGroupNo_Chg = 0
        ' The current text is saved before Items.Clear wipes it, so it can be matched again after
        ' reloading.
        strKikiSyuText = cboKikiSyu.Text
        If chkKikiListPes.Checked = True Then
            intPlanGroupNo_Chg = 1
        Else
            intPlanGroupNo_Chg = L_W.PlanGroupNo
        End If

        ' The Node filter is 1 when gintHinbanSw is 0 and 2 for any other value. KikiSyu_Set uses
        ' the same rule.
        If gintHinbanSw = 0 Then
            intNodeNo_Chg = 1
        Else
            intNodeNo_Chg = 2
        End If

        ' All five lists are cleared together so that a given index refers to the same record in
        ' each of them.
        cboKikiSyu.Items.Clear()
        lstKikiType.Items.Clear()
        lstKikiFlg_N.Items.Clear()
        lstHoodCtrl.Items.Clear()
        lstSW_ONOFF.Items.Clear()

        '================================================================================
        If intPlanGroupNo_Chg = 1 Then
            ' Group 1 reads from the PES connection and every other group reads from the SP
            ' connection.
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        ' Rows with mesc=1 are excluded when eco mode is 0, or when customer is 1 and the group is
        ' 1. In every other eco-mode case all rows are listed.
        If gIni.intEcoMode = 0 Then
            gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & intPlanGroupNo_Chg & " AND Node=" & intNodeNo_Chg & " AND mesc<>1 Order by Node,RecNo"
        Else
            '#1340 SeiTuika 2013.07.11--------------------------------
            If gIni.intCustomer = 1 And intPlanGroupNo_Chg = 1 Then
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & intPlanGroupNo_Chg & " AND Node=" & intNodeNo_Chg & " AND mesc<>1 Order by Node,RecNo"
            Else
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & intPlanGroupNo_Chg & " AND Node=" & intNodeNo_Chg & " Order by Node,RecNo"
            End If
            '----------------------------------------------------------

        End If
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        While gdbRDMstHinAuto.Read
            ' Duplicates are detected only against the previous row, so the Node,RecNo order
            ' decides what merges. Because the buffer starts as "", leading rows with an empty or
            ' null NodeName are also skipped.
            If gdbRDMstHinAuto.Item("NodeName").ToString = strNodeNameBuf Then
                GoTo SKIP_REC
            End If
            If IsDBNull(gdbRDMstHinAuto.Item("NodeName")) Then
                strNodeName = ""
            Else
                strNodeName = gdbRDMstHinAuto.Item("NodeName")
            End If
            intKikiFlg_N = gdbRDMstHinAuto.Item("KikiFlg_N").ToString
            intKikiType = GetKikiType(intKikiFlg_N)
            intHoodCtrl = gdbRDMstHinAuto.Item("HoodCtrl").ToString
            intSW_ON_OFF = CIntSafty(gdbRDMstHinAuto.Item("SW_ONOFF").ToString)
            cboKikiSyu.Items.Add(strNodeName) ''''Add Index
            lstKikiType.Items.Add(intKikiType) ''''Add Index
            lstKikiFlg_N.Items.Add(intKikiFlg_N) ''''Add Index
            lstHoodCtrl.Items.Add(intHoodCtrl) ''''Add Index
            lstSW_ONOFF.Items.Add(intSW_ON_OFF) ''''Add Index
' The jump lands here so that skipped rows still update the buffer before the next comparison.
SKIP_REC:   strNodeNameBuf = gdbRDMstHinAuto.Item("NodeName").ToString
        End While
        gdbRDMstHinAuto.Close()
        '================================================================================
        intInc = 0
        ' If the saved text is no longer listed, the combo is left with no selection after the
        ' clear.
        For intJInc = 0 To cboKikiSyu.Items.Count - 1
            If cboKikiSyu.Items(intJInc) = strKikiSyuText Then
                Me.cboKikiSyu.SelectedIndex = intJInc
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the VB value from the first tbl_Hood row whose Hinban_H equals the trimmed text of
    ''' lblHinban(1). It returns 0 when no row matches.
    ''' </summary>
    Private Function getVBFlg(ByVal strHinbanHD As String) As Short
        Dim rsTemp As System.Data.OleDb.OleDbDataReader
        Dim cmdTemp As System.Data.OleDb.OleDbCommand

        Dim Qvb As Short
        Qvb = 0

        cmdTemp = New System.Data.OleDb.OleDbCommand

        cmdTemp.Connection = gcnMstDatabase
        cmdTemp.CommandText = "select * from tbl_Hood WHERE Hinban_H=? ORDER BY Hinban_H"
        ' The parameter is positional, matching the single ? placeholder, and the value comes from
        ' the label rather than from the argument.
        cmdTemp.Parameters.AddWithValue("@Hinban_H", Trim(lblHinban(1).Text))
        rsTemp = cmdTemp.ExecuteReader
        If rsTemp.HasRows Then
            While rsTemp.Read

                Qvb = CIntSafty(rsTemp.Item("VB").ToString)
                Exit While
            End While
        End If
        rsTemp.Close()
        getVBFlg = Qvb
    End Function

    ''' <summary>
    ''' Raises mintHoodPes_Chg only for the length of the body-button handler call, so that handler
    ''' can tell it was started from this checkbox. The flag is then reset to 0.
    ''' </summary>
    Private Sub chkKikiListPesHood_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkKikiListPesHood.CheckedChanged
        If chkKikiListPesHood.Checked = True Then
        Else
        End If
        mintHoodPes_Chg = 1

        ' The sender is passed as the string "cmdHontai_1", not a control, so the handler sees
        ' that name as its sender.
        Call cmdHontai_0_Click("cmdHontai_1", New System.EventArgs)

        mintHoodPes_Chg = 0
    End Sub

    ''' <summary>
    ''' Selects in cboKikiSyu the node name whose KikiFlg_N equals the given flag. It uses the same
    ''' group, node and mesc filters as the checkbox reload, but it does not rebuild the combo.
    ''' </summary>
    Private Sub KikiSyu_Set(ByVal intPlanGroupNo_Chg As Short, ByVal intKikiFlg_N As Integer)
        Dim strHinbanKiki As String
        Dim intJInc As Short
        Dim intNodeNo_Chg As Short

        strHinbanKiki = ""
        intNodeNo_Chg = 0
        If gintHinbanSw = 0 Then
            intNodeNo_Chg = 1
        Else
            intNodeNo_Chg = 2
        End If
        '================================================================================
        If intPlanGroupNo_Chg = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        If gIni.intEcoMode = 0 Then
            gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & intPlanGroupNo_Chg & " AND Node=" & intNodeNo_Chg & " AND mesc<>1 Order by Node,RecNo"
        Else
            '#1340 SeiTuika 2013.07.11--------------------------------
            If gIni.intCustomer = 1 And intPlanGroupNo_Chg = 1 Then
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & intPlanGroupNo_Chg & " AND Node=" & intNodeNo_Chg & " AND mesc<>1 Order by Node,RecNo"
            Else
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & intPlanGroupNo_Chg & " AND Node=" & intNodeNo_Chg & " Order by Node,RecNo"
            End If
            '----------------------------------------------------------
        End If
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        While gdbRDMstHinAuto.Read
            ' The first row with an equal flag wins, and later rows with the same flag are
            ' ignored.
            If intKikiFlg_N = CLngSafty(gdbRDMstHinAuto.Item("KikiFlg_N").ToString) Then
                strHinbanKiki = Trim(gdbRDMstHinAuto.Item("NodeName").ToString)
                Exit While
            End If
        End While

        gdbRDMstHinAuto.Close()
        intJInc = 0
        ' Selection is cleared first, so when no row or combo item matches the combo ends up with
        ' nothing selected.
        Me.cboKikiSyu.SelectedIndex = -1
        If strHinbanKiki = "" Then Exit Sub

        ' The name is compared with the combo items already loaded, which must therefore come from
        ' the same group and node for a match to be found.
        For intJInc = 0 To cboKikiSyu.Items.Count - 1
            If cboKikiSyu.Items(intJInc) = strHinbanKiki Then
                Me.cboKikiSyu.SelectedIndex = intJInc
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Chooses the louver part number for the current body and shows or hides the louver button and
    ''' label to match. A value already in lblLVMainPN is kept only if it is still valid for the
    ''' body's louver type.
    ''' </summary>
    Private Sub SetLouverDisp()
        Dim strMainPN As String
        Dim intInc As Integer
        Dim strLVType As String
        Dim strLVMainPN As String

        strMainPN = ""
        intInc = 0
        strLVType = ""
        strLVMainPN = ""

        ' Only the first tbl_grille_V row for the body's main part number is read. With no row
        ' both values stay "", so the louver display is cleared.
        strMainPN = GetMainPN(Me.lblHinban_0.Text)
        gcmdMst.CommandText = "select * from tbl_grille_V WHERE MainPN_GR=? Order by MainPN_GR"
        ' gcmdMst is shared, so its parameters are cleared before and after each query to keep
        ' earlier positional values out of the next command.
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@MainPN_GR", strMainPN)
        gdbRDMst = gcmdMst.ExecuteReader
        While gdbRDMst.Read
            strLVType = Trim(gdbRDMst.Item("LVType").ToString)
            strLVMainPN = Trim(gdbRDMst.Item("LVMainPN").ToString)
            Exit While
        End While
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        ' Example: if the body maps to type T with default part P and the label already holds Q,
        ' then Q stays when MstHinS4LNew has a row for T and Q. Otherwise the label becomes P, and
        ' an empty label also becomes P.
        If strLVMainPN <> "" Then
            If Trim(Me.lblLVMainPN.Text) <> "" Then
                intInc = 0
                gcmdMst.CommandText = "select * from MstHinS4LNew WHERE LVType=? AND Hinban=? Order by LVType,Hinban"
                gcmdMst.Parameters.Clear()
                gcmdMst.Parameters.AddWithValue("@LVType", strLVType)
                gcmdMst.Parameters.AddWithValue("@Hinban", Trim(Me.lblLVMainPN.Text))
                gdbRDMst = gcmdMst.ExecuteReader
                If gdbRDMst.HasRows Then
                    intInc = 1
                Else
                    intInc = 0
                End If
                gdbRDMst.Close()
                gcmdMst.Parameters.Clear()

                If intInc = 0 Then
                    Me.lblLVMainPN.Text = strLVMainPN
                End If
            Else
                Me.lblLVMainPN.Text = strLVMainPN
            End If
        Else
            Me.lblLVMainPN.Text = ""
        End If

        ' The button and the bracketed label are shown only when a louver part number remains
        ' after the checks above.
        If Trim(Me.lblLVMainPN.Text) <> "" Then
            Me.cmdLouver.Visible = True
            Me.lblHinbanL.Text = " [ " & Trim(Me.lblLVMainPN.Text) & " ]"
            Me.lblHinbanL.Visible = True
        Else
            Me.cmdLouver.Visible = False
            Me.lblHinbanL.Text = ""
            Me.lblHinbanL.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets SelectSeisan_K to 1 when checked and 0 when not, then refreshes through DisplaySeisan.
    ''' </summary>
    Private Sub chkSeisanFlg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSeisanFlg.Click
        'Optionボタンがクリックされた
        If Me.chkSeisanFlg.Checked = True Then
            '生産の計画品番以外
            L_W.SelectSeisan_K = 1
        Else
            '生産の計画品番
            L_W.SelectSeisan_K = 0
        End If
        Call DisplaySeisan()
    End Sub
    ''' <summary>
    ''' Same as chkSeisanFlg_Click but for SelectSeisan2_K. Both handlers call the same
    ''' DisplaySeisan refresh.
    ''' </summary>
    Private Sub chkSeisanFlg2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSeisanFlg2.Click
        'Optionボタンがクリックされた
        If Me.chkSeisanFlg2.Checked = True Then
            '生産の計画品番以外
            L_W.SelectSeisan2_K = 1
        Else
            '生産の計画品番
            L_W.SelectSeisan2_K = 0
        End If
        Call DisplaySeisan()
    End Sub
End Class
