' Sets up the equipment selection conditions dialog once, on its first activation, and moves focus
' between controls when Enter is pressed. Load sets the Tag to "Initialize". Activated can fire
' each time the form regains focus, so it runs setup only while that Tag is present, clears the
' Tag at once, and sets it to "START" when done. Setup loads the saved flags through
' basKikiBaseSet, copies them into the combo boxes and option buttons of both rows, then passes
' the same flags to the hood pattern checks. The shared TextChanged handler does nothing until the
' Tag reads "START", so value changes made during setup are ignored.
Partial Public Class diaKiki
    Inherits System.Windows.Forms.Form


    Private Sub diaKiki_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim ii As Short
        Dim jj As Short
        Dim kk As Short

        ' Clearing the Tag first stops a later activation from repeating the setup, which would
        ' also remove further combo items.
        If Me.Tag = "Initialize" Then
            Me.Tag = ""
            Me.Cursor = Cursors.WaitCursor
            Text = "機器の選定条件設定"
            lblStatic6_21.Text = basFanPlanning.L_W.PlanName
            ' The tens digit of PlanNo picks the label: for PlanNo 23, 23 / 10 gives 2.3 and Int
            ' gives 2, so the second text is shown; 35 gives 3 and the combined text; any other
            ' digit leaves the label blank.
            If Int(basFanPlanning.L_W.PlanNo / 10) = 1 Then
                lblStatic6_10.Text = "第一種"
            ElseIf Int(basFanPlanning.L_W.PlanNo / 10) = 2 Then
                lblStatic6_10.Text = "第三種"
            ElseIf Int(basFanPlanning.L_W.PlanNo / 10) = 3 Then
                lblStatic6_10.Text = "第一種 + 第三種"
            Else
                lblStatic6_10.Text = ""
            End If
            optAuto_1.Checked = True
            mintLinkSw = 1
            cmdSwRev.Visible = False

            ii = 0
            ' When mintOtherFD_Disp is 0, the item at index 2 is removed from the VB combos of
            ' both rows; each list needs at least three items or RemoveAt throws. This runs before
            ' the flags are applied, so the selection indexes set later refer to the shortened
            ' lists.
            If My.Forms.frmMain.mintOtherFD_Disp = 0 Then
                For ii = 0 To 1
                    cboVB_OA(ii).Items.RemoveAt(2)
                    cboVB_EA(ii).Items.RemoveAt(2)
                    cboQhiVB(ii).Items.RemoveAt(2)
                Next
            End If

            ' The form name is stored in the module before the two loading calls below.
            basKikiBaseSet.mstrTa_Form = "diaKiki"
            Call basKikiBaseSet.SetKikiBaseFlg_mdb(basFanPlanning.L_W.PlanGroupNo, basFanPlanning.L_W.PlanNo)
            Call basKikiBaseSet.DispKikiControl_mdb(basFanPlanning.L_W.PlanGroupNo, basFanPlanning.L_W.PlanNo)

            kk = -1
            jj = 0
            ' Rows 0 and 1 are filled from KikiBaseFlgNew(0) and KikiBaseFlgNew(1). A numeric flag
            ' of 9 or an empty colour string leaves that control unchanged; colour flags are
            ' passed as text with index 0 instead of as an index.
            For jj = 0 To 1
                With basKikiBaseSet.KikiBaseFlgNew(jj)
                    If .QhiType <> 9 Then Call setComboDiso(cboQhiType(jj), lstQhiType(jj), .QhiType, "")
                    If .QhiHiLo <> 9 Then Call setComboDiso(cboQhiHilo(jj), lstQhiHilo, .QhiHiLo, "")
                    If .QhiFD <> 9 Then Call setComboDiso(cboQhiFD(jj), lstQhiFD, .QhiFD, "")
                    If .QhiZai <> 9 Then Call setComboDiso(cboQhiZai(jj), lstQhiZai, .QhiZai, "")
                    If .QhiShape <> 9 Then Call setComboDiso(cboQhiShape(jj), lstQhiShape, .QhiShape, "")
                    If .QhiVB <> 9 Then Call setComboDiso(cboQhiVB(jj), lstQhiVB, .QhiVB, "")
                    If .QhiIro <> "" Then Call setComboDiso(cboQhiIro(jj), lstQhiIro, 0, .QhiIro)

                    If .FD_OA <> 9 Then Call setComboDiso(cboFD_OA(jj), lstFD, .FD_OA, "")
                    If .Zai_OA <> 9 Then Call setComboDiso(cboZai_OA(jj), lstZai, .Zai_OA, "")
                    If .Shape_OA <> 9 Then Call setComboDiso(cboShape_OA(jj), lstShape, .Shape_OA, "")
                    If .Use_OA <> 9 Then Call setComboDiso(cboUse_OA(jj), lstUse, .Use_OA, "")
                    If .Garari_OA <> 9 Then Call setComboDiso(cboGarari_OA(jj), lstGarari, .Garari_OA, "")
                    If .Ami_OA <> 9 Then Call setComboDiso(cboAmi_OA(jj), lstAmi, .Ami_OA, "")
                    If .VB_OA <> 9 Then Call setComboDiso(cboVB_OA(jj), lstVB, .VB_OA, "")
                    If .Iro_OA <> "" Then Call setComboDiso(cboIro_OA(jj), lstIro, 0, .Iro_OA)

                    If .FD_EA <> 9 Then Call setComboDiso(cboFD_EA(jj), lstFD, .FD_EA, "")
                    If .Zai_EA <> 9 Then Call setComboDiso(cboZai_EA(jj), lstZai, .Zai_EA, "")
                    If .Shape_EA <> 9 Then Call setComboDiso(cboShape_EA(jj), lstShape, .Shape_EA, "")
                    If .Use_EA <> 9 Then Call setComboDiso(cboUse_EA(jj), lstUse, .Use_EA, "")
                    If .Garari_EA <> 9 Then Call setComboDiso(cboGarari_EA(jj), lstGarari, .Garari_EA, "")
                    If .Ami_EA <> 9 Then Call setComboDiso(cboAmi_EA(jj), lstAmi, .Ami_EA, "")
                    If .VB_EA <> 9 Then Call setComboDiso(cboVB_EA(jj), lstVB, .VB_EA, "")
                    If .Iro_EA <> "" Then Call setComboDiso(cboIro_EA(jj), lstIro, 0, .Iro_EA)

                    ' Only row 0 carries the option buttons and the two switch combos.
                    If jj = 0 Then
                        If .HiLo <> 9 Then
                            optHiLo(.HiLo).Checked = True
                            ' In eco mode with plan group 1, the button chosen by intQ_MaxMin
                            ' overrides the one just set from HiLo.
                            If basFanPlanning.gIni.intEcoMode = 1 And basFanPlanning.L_W.PlanGroupNo = 1 Then
                                optHiLo(basFanPlanning.gIni.intQ_MaxMin).Checked = True
                            End If
                        End If
                        If .AirInType <> 9 Then optAirInType(.AirInType).Checked = True
                        If .AirInHiLo <> 9 Then optAirInHiLo(.AirInHiLo).Checked = True
                        If .SwType <> 9 Then cboSWC.SelectedIndex = .SwType
                        If .SWFlg <> 9 Then cboSW.SelectedIndex = .SWFlg
                        ' The inlet Hi/Lo group is enabled only for AirInType 1; a flag of 9 or
                        ' any other value leaves it disabled.
                        If .AirInType = 1 Then
                            gpIn_HiLo.Enabled = True
                        Else
                            gpIn_HiLo.Enabled = False
                        End If
                    End If
                End With
            Next

            ' The hood pattern checks run after the controls are filled and receive the same flag
            ' array.
            Call basKikiBaseSet.chkHoodPtn(basFanPlanning.L_W.PlanGroupNo, basKikiBaseSet.KikiBaseFlgNew)
            Call basKikiBaseSet.chkHoodPtnQhi(basFanPlanning.L_W.PlanGroupNo, basKikiBaseSet.KikiBaseFlgNew)

            Me.Tag = "START"
            ' Focus goes to the first Qhi combo when its panel is enabled, otherwise to the first
            ' OA FD combo.
            If pan_Qhi_0.Enabled Then
                cboQhiType_0.Focus()
            Else
                cboFD_OA_0.Focus()
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub diaKiki_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'フォーム全体のキーイベント
        Dim ii As Boolean
        Dim jj As Boolean
        ' Enter moves focus only when a ComboBox is active; for any other control this handler
        ' does nothing. Shift+Enter moves backward and any other modifier moves forward, over tab
        ' stops inside nested containers, wrapping at the ends.
        Select Case e.KeyCode
            Case Keys.Enter
                jj = False
                If TypeOf Me.ActiveControl Is ComboBox Then
                    jj = False
                Else
                    jj = True
                End If

                If jj = False Then
                    ii = (e.Modifiers <> Keys.Shift)
                    Me.SelectNextControl(Me.ActiveControl, ii, True, True, True)
                End If
        End Select
    End Sub

    Private Sub diaKiki_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Tag must be set here, before the first Activated event, because that Tag is the only
        ' trigger for the setup.
        Me.Tag = "Initialize"
        Call InitiailizeControl() '初期処理（コントロール配列の生成など）
    End Sub

    Private Sub cboFD_OA_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFD_OA_0.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A single handler serves every selection combo of both rows.
    ''' </summary>
    Private Sub cboFD_OA_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVB_EA_1.TextChanged, cboAmi_EA_1.TextChanged, cboZai_EA_1.TextChanged, cboFD_EA_1.TextChanged, cboGarari_EA_1.TextChanged, cboShape_EA_1.TextChanged, cboUse_EA_1.TextChanged, cboIro_OA_1.TextChanged, cboVB_OA_1.TextChanged, cboAmi_OA_1.TextChanged, cboZai_OA_1.TextChanged, cboFD_OA_1.TextChanged, cboGarari_OA_1.TextChanged, cboShape_OA_1.TextChanged, cboUse_OA_1.TextChanged, cboIro_EA_0.TextChanged, cboVB_EA_0.TextChanged, cboAmi_EA_0.TextChanged, cboZai_EA_0.TextChanged, cboFD_EA_0.TextChanged, cboGarari_EA_0.TextChanged, cboShape_EA_0.TextChanged, cboUse_EA_0.TextChanged, cboIro_OA_0.TextChanged, cboVB_OA_0.TextChanged, cboAmi_OA_0.TextChanged, cboZai_OA_0.TextChanged, cboFD_OA_0.TextChanged, cboGarari_OA_0.TextChanged, cboShape_OA_0.TextChanged, cboUse_OA_0.TextChanged, cboQhiIro_1.TextChanged, cboQhiVB_1.TextChanged, cboQhiShape_1.TextChanged, cboQhiZai_1.TextChanged, cboQhiFD_1.TextChanged, cboQhiHilo_1.TextChanged, cboQhiType_1.TextChanged, cboQhiIro_0.TextChanged, cboQhiVB_0.TextChanged, cboQhiShape_0.TextChanged, cboQhiZai_0.TextChanged, cboQhiFD_0.TextChanged, cboQhiHilo_0.TextChanged, cboQhiType_0.TextChanged
        ' Text changes raised while setup fills the combos arrive before the Tag is "START" and
        ' are dropped here.
        If Me.Tag <> "START" Then Exit Sub

    End Sub

End Class
