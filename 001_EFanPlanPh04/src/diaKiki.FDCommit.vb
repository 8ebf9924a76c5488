' Keeps the equipment-selection dialog's matching combo boxes in step and rebuilds both sides'
' equipment settings after each committed choice. One handler serves every option combo. It can
' copy the new index to the matching combos, switches the KW/KWC group on or off from the chosen
' Qhi type, then maps every combo's index through its parallel hidden list into two fresh KikiBase
' records. Both records go to chkHoodPtn and then to chkHoodPtnQhi for the current plan group. The
' form's Tag gates the handler, which only works while Tag reads START.
Option Strict Off
Option Explicit On

Partial Public Class diaKiki
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the committed choice of any option combo on side 0 or 1. sender is late-bound
    ''' (sender.name, sender.Selectedindex), which needs Option Strict Off.
    ''' </summary>
    Private Sub cboFD_OA_0_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboIro_EA_1.SelectionChangeCommitted, cboVB_EA_1.SelectionChangeCommitted, cboAmi_EA_1.SelectionChangeCommitted, cboZai_EA_1.SelectionChangeCommitted, cboFD_EA_1.SelectionChangeCommitted, cboGarari_EA_1.SelectionChangeCommitted, cboShape_EA_1.SelectionChangeCommitted, cboUse_EA_1.SelectionChangeCommitted, cboIro_OA_1.SelectionChangeCommitted, cboVB_OA_1.SelectionChangeCommitted, cboAmi_OA_1.SelectionChangeCommitted, cboZai_OA_1.SelectionChangeCommitted, cboFD_OA_1.SelectionChangeCommitted, cboGarari_OA_1.SelectionChangeCommitted, cboShape_OA_1.SelectionChangeCommitted, cboUse_OA_1.SelectionChangeCommitted, cboIro_EA_0.SelectionChangeCommitted, cboVB_EA_0.SelectionChangeCommitted, cboAmi_EA_0.SelectionChangeCommitted, cboZai_EA_0.SelectionChangeCommitted, cboFD_EA_0.SelectionChangeCommitted, cboGarari_EA_0.SelectionChangeCommitted, cboShape_EA_0.SelectionChangeCommitted, cboUse_EA_0.SelectionChangeCommitted, cboIro_OA_0.SelectionChangeCommitted, cboVB_OA_0.SelectionChangeCommitted, cboAmi_OA_0.SelectionChangeCommitted, cboZai_OA_0.SelectionChangeCommitted, cboFD_OA_0.SelectionChangeCommitted, cboGarari_OA_0.SelectionChangeCommitted, cboShape_OA_0.SelectionChangeCommitted, cboUse_OA_0.SelectionChangeCommitted, cboQhiIro_1.SelectionChangeCommitted, cboQhiVB_1.SelectionChangeCommitted, cboQhiShape_1.SelectionChangeCommitted, cboQhiZai_1.SelectionChangeCommitted, cboQhiFD_1.SelectionChangeCommitted, cboQhiHilo_1.SelectionChangeCommitted, cboQhiType_1.SelectionChangeCommitted, cboQhiIro_0.SelectionChangeCommitted, cboQhiVB_0.SelectionChangeCommitted, cboQhiShape_0.SelectionChangeCommitted, cboQhiZai_0.SelectionChangeCommitted, cboQhiFD_0.SelectionChangeCommitted, cboQhiHilo_0.SelectionChangeCommitted, cboQhiType_0.SelectionChangeCommitted
        Dim sngData As Short
        Dim wkFlg As Short
        Dim typIdx As Short
        Dim shtRtnVal As Short
        Dim index As Short
        Dim kiki_name As String
        '---Name情報を取得
        kiki_name = sender.name

        shtRtnVal = 0

        '起動時には動作させない
        If Me.Tag <> "START" Then
            ' Any Tag other than START leaves at once, which keeps the handler idle during
            ' startup, as the comment above says.
            Exit Sub
        End If
        ' Tag stays RUN until the last line, so another event raised before that returns early at
        ' the check above.
        Me.Tag = "RUN"

        ' Holds one record for each side, indexes 0 and 1.
        Dim SetKikiBase(1) As basKikiBaseSet.KikiBase  '機器選択
        typIdx = 0
        wkFlg = 0
        ' Copying runs only while mintLinkSw is False, the state the code labels as linked.
        If mintLinkSw = False Then     'リンク時
            ' The sender's new index is copied as a raw position, not as the item's value.
            index = sender.Selectedindex
            Select Case kiki_name
                ' FD, Zai, VB and Iro link all six combos, including both Qhi ones. Shape, Use,
                ' Garari and Ami link only their four OA/EA combos. For example, index 3 chosen in
                ' cboShape_OA_0 sets the four Shape combos but leaves cboQhiShape_0/1 alone,
                ' because those form their own pair below.
                Case "cboFD_OA_0", "cboFD_OA_1", "cboFD_EA_0", "cboFD_EA_1", "cboQhiFD_0", "cboQhiFD_1"
                    cboFD_OA_0.SelectedIndex = index
                    cboFD_OA_1.SelectedIndex = index
                    cboFD_EA_0.SelectedIndex = index
                    cboFD_EA_1.SelectedIndex = index
                    cboQhiFD_0.SelectedIndex = index
                    cboQhiFD_1.SelectedIndex = index
                Case "cboZai_OA_0", "cboZai_OA_1", "cboZai_EA_0", "cboZai_EA_1", "cboQhiZai_0", "cboQhiZai_1"
                    cboZai_OA_0.SelectedIndex = index
                    cboZai_OA_1.SelectedIndex = index
                    cboZai_EA_0.SelectedIndex = index
                    cboZai_EA_1.SelectedIndex = index
                    cboQhiZai_0.SelectedIndex = index
                    cboQhiZai_1.SelectedIndex = index
                Case "cboShape_OA_0", "cboShape_OA_1", "cboShape_EA_0", "cboShape_EA_1"
                    cboShape_OA_0.SelectedIndex = index
                    cboShape_OA_1.SelectedIndex = index
                    cboShape_EA_0.SelectedIndex = index
                    cboShape_EA_1.SelectedIndex = index
                Case "cboUse_OA_0", "cboUse_OA_1", "cboUse_EA_0", "cboUse_EA_1"
                    cboUse_OA_0.SelectedIndex = index
                    cboUse_OA_1.SelectedIndex = index
                    cboUse_EA_0.SelectedIndex = index
                    cboUse_EA_1.SelectedIndex = index
                Case "cboGarari_OA_0", "cboGarari_OA_1", "cboGarari_EA_0", "cboGarari_EA_1"
                    cboGarari_OA_0.SelectedIndex = index
                    cboGarari_OA_1.SelectedIndex = index
                    cboGarari_EA_0.SelectedIndex = index
                    cboGarari_EA_1.SelectedIndex = index
                Case "cboAmi_OA_0", "cboAmi_OA_1", "cboAmi_EA_0", "cboAmi_EA_1"
                    cboAmi_OA_0.SelectedIndex = index
                    cboAmi_OA_1.SelectedIndex = index
                    cboAmi_EA_0.SelectedIndex = index
                    cboAmi_EA_1.SelectedIndex = index
                Case "cboVB_OA_0", "cboVB_OA_1", "cboVB_EA_0", "cboVB_EA_1", "cboQhiVB_0", "cboQhiVB_1"
                    cboVB_OA_0.SelectedIndex = index
                    cboVB_OA_1.SelectedIndex = index
                    cboVB_EA_0.SelectedIndex = index
                    cboVB_EA_1.SelectedIndex = index
                    cboQhiVB_0.SelectedIndex = index
                    cboQhiVB_1.SelectedIndex = index
                Case "cboIro_OA_0", "cboIro_OA_1", "cboIro_EA_0", "cboIro_EA_1", "cboQhiIro_0", "cboQhiIro_1"
                    cboIro_OA_0.SelectedIndex = index
                    cboIro_OA_1.SelectedIndex = index
                    cboIro_EA_0.SelectedIndex = index
                    cboIro_EA_1.SelectedIndex = index
                    cboQhiIro_0.SelectedIndex = index
                    cboQhiIro_1.SelectedIndex = index
                Case "cboQhiType_0", "cboQhiType_1"
                    cboQhiType_0.SelectedIndex = index
                    cboQhiType_1.SelectedIndex = index
                Case "cboQhiHilo_0", "cboQhiHilo_1"
                    cboQhiHilo_0.SelectedIndex = index
                    cboQhiHilo_1.SelectedIndex = index
                Case "cboQhiShape_0", "cboQhiShape_1"
                    cboQhiShape_0.SelectedIndex = index
                    cboQhiShape_1.SelectedIndex = index
            End Select
        End If

        'gpKW_KWC_0,1のEnable制御
        sngData = 0
        ' When linked, a change to either Qhi type combo updates the KW/KWC groups for both sides.
        ' Each side is judged from its own combo, which the copy above has just set to the same
        ' index.
        If mintLinkSw = False Then   'リンク時
            Select Case kiki_name
                Case "cboQhiType_0", "cboQhiType_1"
                    typIdx = 0
                    ' The value comes from lstQhiType at the same position. If that item is 4, the
                    ' side's KW/KWC group is enabled; any other value, such as 3, disables it.
                    sngData = lstQhiType(typIdx).Items(cboQhiType(typIdx).SelectedIndex)
                    If sngData = 4 Then 'KW or KWC選択時
                        gpKW_KWC_0.Enabled = True
                    Else
                        gpKW_KWC_0.Enabled = False
                    End If

                    typIdx = 1
                    sngData = lstQhiType(typIdx).Items(cboQhiType(typIdx).SelectedIndex)
                    If sngData = 4 Then 'KW or KWC選択時
                        gpKW_KWC_1.Enabled = True
                    Else
                        gpKW_KWC_1.Enabled = False
                    End If
            End Select
        Else
            ' When not linked, only the side whose Qhi type combo fired is re-evaluated. The other
            ' side's group keeps its state.
            Select Case kiki_name
                Case "cboQhiType_0"
                    typIdx = 0
                    sngData = lstQhiType(typIdx).Items(cboQhiType(typIdx).SelectedIndex)
                    If sngData = 4 Then 'KW or KWC選択時
                        gpKW_KWC_0.Enabled = True
                    Else
                        gpKW_KWC_0.Enabled = False
                    End If
                Case "cboQhiType_1"
                    typIdx = 1
                    sngData = lstQhiType(typIdx).Items(cboQhiType(typIdx).SelectedIndex)
                    If sngData = 4 Then 'KW or KWC選択時
                        gpKW_KWC_1.Enabled = True
                    Else
                        gpKW_KWC_1.Enabled = False
                    End If
            End Select
        End If

        For typIdx = 0 To 1
            ' Each call starts from new records taken from KikiBaseFlgNew for that side, so
            ' nothing from an earlier call carries over.
            SetKikiBase(typIdx) = basKikiBaseSet.KikiBaseFlgNew(typIdx)
        Next

        'データを作業用（局所）領域へ転送
        For typIdx = 0 To 1
            With SetKikiBase(typIdx)
                wkFlg = 1
                ' Each combo's SelectedIndex picks the item at the same position in its hidden
                ' list. Every combo therefore needs a selection, because Items(-1) throws. All
                ' fields are converted to Short except the colour fields, which stay String.
                .FD_OA = CType(lstFD.Items(cboFD_OA(typIdx).SelectedIndex), Short)
                .Zai_OA = CType(lstZai.Items(cboZai_OA(typIdx).SelectedIndex), Short)
                .Shape_OA = CType(lstShape.Items(cboShape_OA(typIdx).SelectedIndex), Short)
                .Use_OA = CType(lstUse.Items(cboUse_OA(typIdx).SelectedIndex), Short)
                .Garari_OA = CType(lstGarari.Items(cboGarari_OA(typIdx).SelectedIndex), Short)
                .Ami_OA = CType(lstAmi.Items(cboAmi_OA(typIdx).SelectedIndex), Short)
                .VB_OA = CType(lstVB.Items(cboVB_OA(typIdx).SelectedIndex), Short)
                .Iro_OA = CType(lstIro.Items(cboIro_OA(typIdx).SelectedIndex), String)
                wkFlg = 0
                .FD_EA = CType(lstFD.Items(cboFD_EA(typIdx).SelectedIndex), Short)
                .Zai_EA = CType(lstZai.Items(cboZai_EA(typIdx).SelectedIndex), Short)
                .Shape_EA = CType(lstShape.Items(cboShape_EA(typIdx).SelectedIndex), Short)
                .Use_EA = CType(lstUse.Items(cboUse_EA(typIdx).SelectedIndex), Short)
                .Garari_EA = CType(lstGarari.Items(cboGarari_EA(typIdx).SelectedIndex), Short)
                .Ami_EA = CType(lstAmi.Items(cboAmi_EA(typIdx).SelectedIndex), Short)
                .VB_EA = CType(lstVB.Items(cboVB_EA(typIdx).SelectedIndex), Short)
                .Iro_EA = CType(lstIro.Items(cboIro_EA(typIdx).SelectedIndex), String)

                ' Qhi type uses a separate list for each side, lstQhiType(typIdx). The other Qhi
                ' fields share one list across both sides.
                .QhiType = CType(lstQhiType(typIdx).Items(cboQhiType(typIdx).SelectedIndex), Short)
                .QhiHiLo = CType(lstQhiHilo.Items(cboQhiHilo(typIdx).SelectedIndex), Short)
                .QhiFD = CType(lstQhiFD.Items(cboQhiFD(typIdx).SelectedIndex), Short)
                .QhiZai = CType(lstQhiZai.Items(cboQhiZai(typIdx).SelectedIndex), Short)
                .QhiShape = CType(lstQhiShape.Items(cboQhiShape(typIdx).SelectedIndex), Short)
                .QhiVB = CType(lstQhiVB.Items(cboQhiVB(typIdx).SelectedIndex), Short)
                .QhiIro = CType(lstQhiIro.Items(cboQhiIro(typIdx).SelectedIndex), String)

            End With

        Next


        '作成が可能ならコピー
        Call chkHoodPtn(L_W.PlanGroupNo, SetKikiBase)     'フード種類チェック
        ' Both checks get the full selection of both sides, whichever combo fired. chkHoodPtnQhi
        ' runs after chkHoodPtn on the same array, so it sees whatever the first check leaves in
        ' the records.
        Call chkHoodPtnQhi(L_W.PlanGroupNo, SetKikiBase)     'フード種類チェック

        ' Opens the gate again so the next committed choice is handled.
        Me.Tag = "START"

    End Sub

    Private Sub optAirInType_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAirInType_1.Click, optAirInType_0.Click, optAirInType_2.Click
        ' Only option 1 enables the intake Hi/Lo group. Options 0 and 2 disable it.
        If sender.name = "optAirInType_1" Then
            gpIn_HiLo.Enabled = True
        Else
            gpIn_HiLo.Enabled = False
        End If

    End Sub

    Private Sub optSw_0_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Cancel_Button_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Setting DialogResult closes a form shown with ShowDialog. The Close call below also
        ' closes the form when it was shown modeless.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        ' 追加(2014.06.01)
        Call Me.Close()
    End Sub

End Class
