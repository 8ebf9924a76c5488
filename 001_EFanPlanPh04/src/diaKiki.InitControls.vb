' Prepares the dialog's controls for a two-slot layout (index 0 and 1) of outdoor-air, exhaust-air
' and a second "Qhi" hood group. It collects the individually designed controls into indexable
' arrays, then makes every selection combo a fixed drop-down list and fills it with its display
' choices. Each combo has a companion list (lst*) holding numeric codes in the same order, so a
' position in one lines up with the same position in the other. The arrays must be filled before
' the loops, since the loops reach every control only through its array. The same Eco-mode flag
' decides one extra entry in both a combo and its code list, so those two stay the same length.
Partial Class diaKiki
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"

    Private Sub InitiailizeControl()

        ' The wait cursor is set first, so it shows for the whole time the lists are being built.
        Me.Cursor = Cursors.WaitCursor
        '----- V6.0.5 -----

        Dim i As Short

        ' With KeyPreview on, the form's own key events fire before the focused control's events,
        ' so form-level key handling sees every keystroke.
        Me.KeyPreview = True

        '----- V1.13 配列コントロール インスタンス順序別に -----
        pan_HoodOA(0) = pan_HoodOA_0
        ' Index 0 and 1 are the two hood slots; the loops below run i from 0 to 1, so each array
        ' slot they read must be filled here or the loop fails on an empty element.
        pan_HoodOA(1) = pan_HoodOA_1
        pan_HoodEA(0) = pan_HoodEA_0
        pan_HoodEA(1) = pan_HoodEA_1
        pan_Qhi(0) = pan_Qhi_0
        pan_Qhi(1) = pan_Qhi_1

        cboFD_OA(0) = cboFD_OA_0
        cboZai_OA(0) = cboZai_OA_0
        cboShape_OA(0) = cboShape_OA_0
        cboUse_OA(0) = cboUse_OA_0
        cboGarari_OA(0) = cboGarari_OA_0
        cboAmi_OA(0) = cboAmi_OA_0
        cboVB_OA(0) = cboVB_OA_0
        cboIro_OA(0) = cboIro_OA_0
        cboFD_EA(0) = cboFD_EA_0
        cboZai_EA(0) = cboZai_EA_0
        cboShape_EA(0) = cboShape_EA_0
        cboUse_EA(0) = cboUse_EA_0
        cboGarari_EA(0) = cboGarari_EA_0
        cboAmi_EA(0) = cboAmi_EA_0
        cboVB_EA(0) = cboVB_EA_0
        cboIro_EA(0) = cboIro_EA_0

        cboFD_OA(1) = cboFD_OA_1
        cboZai_OA(1) = cboZai_OA_1
        cboShape_OA(1) = cboShape_OA_1
        cboUse_OA(1) = cboUse_OA_1
        cboGarari_OA(1) = cboGarari_OA_1
        cboAmi_OA(1) = cboAmi_OA_1
        cboVB_OA(1) = cboVB_OA_1
        cboIro_OA(1) = cboIro_OA_1
        cboFD_EA(1) = cboFD_EA_1
        cboZai_EA(1) = cboZai_EA_1
        cboShape_EA(1) = cboShape_EA_1
        cboUse_EA(1) = cboUse_EA_1
        cboGarari_EA(1) = cboGarari_EA_1
        cboAmi_EA(1) = cboAmi_EA_1
        cboVB_EA(1) = cboVB_EA_1
        cboIro_EA(1) = cboIro_EA_1

        cboQhiType(0) = cboQhiType_0
        cboQhiHilo(0) = cboQhiHilo_0
        cboQhiFD(0) = cboQhiFD_0
        cboQhiZai(0) = cboQhiZai_0
        cboQhiShape(0) = cboQhiShape_0
        cboQhiVB(0) = cboQhiVB_0
        cboQhiIro(0) = cboQhiIro_0
        lstQhiType(0) = lstQhiType_0

        cboQhiType(1) = cboQhiType_1
        cboQhiHilo(1) = cboQhiHilo_1
        cboQhiFD(1) = cboQhiFD_1
        cboQhiZai(1) = cboQhiZai_1
        cboQhiShape(1) = cboQhiShape_1
        cboQhiVB(1) = cboQhiVB_1
        cboQhiIro(1) = cboQhiIro_1
        lstQhiType(1) = lstQhiType_1

        optKW_D(0) = optKW_D_0
        optKW_D(1) = optKW_D_1

        optKW_V(0) = optKW_V_0
        optKW_V(1) = optKW_V_1

        '配列コントロール初期化
        ' V4.5.1 追加 START
        For i = 0 To 1
            ' DropDownList stops free typing, so SelectedIndex always points at one of the items
            ' added below and can be used as a position into the matching code list.
            cboFD_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            ' Clearing before the adds means a second run of this method does not duplicate the
            ' combo entries.
            cboFD_OA(i).Items.Clear()
            cboZai_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboZai_OA(i).Items.Clear()
            cboShape_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboShape_OA(i).Items.Clear()
            cboUse_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboUse_OA(i).Items.Clear()
            cboGarari_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboGarari_OA(i).Items.Clear()
            cboAmi_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboAmi_OA(i).Items.Clear()
            cboVB_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboVB_OA(i).Items.Clear()
            cboIro_OA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboIro_OA(i).Items.Clear()
            cboFD_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboFD_EA(i).Items.Clear()
            cboZai_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboZai_EA(i).Items.Clear()
            cboShape_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboShape_EA(i).Items.Clear()
            cboUse_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboUse_EA(i).Items.Clear()
            cboGarari_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboGarari_EA(i).Items.Clear()
            cboAmi_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboAmi_EA(i).Items.Clear()
            cboVB_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboVB_EA(i).Items.Clear()
            cboIro_EA(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboIro_EA(i).Items.Clear()
            ' --- Add  V4.3.1 ----------------------------------------------------------------------------------
            cboQhiType(i).DropDownStyle = ComboBoxStyle.DropDownList
            ' The Qhi combos get the same treatment in the same loop, so both Qhi slots start
            ' empty and non-editable.
            cboQhiType(i).Items.Clear()
            cboQhiHilo(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboQhiHilo(i).Items.Clear()
            cboQhiFD(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboQhiFD(i).Items.Clear()
            cboQhiZai(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboQhiZai(i).Items.Clear()
            cboQhiShape(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboQhiShape(i).Items.Clear()
            cboQhiVB(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboQhiVB(i).Items.Clear()
            cboQhiIro(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboQhiIro(i).Items.Clear()
            '---------------------------------------------------------------------------------------
        Next
        ' V4.5.1 追加 End
        '----- V1.16 -----
        For i = 0 To 1
            ' The same entries go into slot 0 and slot 1, so one shared code list (lstFD, lstShape
            ' and so on) serves both slots and both the OA and EA sides.
            cboFD_OA(i).Items.Add("FDなし")
            cboFD_OA(i).Items.Add("FDあり")
            cboZai_OA(i).Items.Add("標準(ｱﾙﾐ・鋼板)")
            cboZai_OA(i).Items.Add("ステンレス")
            ' Nine shape entries are added in this order; lstShape below holds nine codes in
            ' matching positions, so inserting or moving an entry here means doing the same there.
            cboShape_OA(i).Items.Add("標準(深形)")
            cboShape_OA(i).Items.Add("丸形")
            cboShape_OA(i).Items.Add("ﾍﾞﾝﾄｷｬｯﾌﾟ")
            cboShape_OA(i).Items.Add("ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有)")
            cboShape_OA(i).Items.Add("ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)")
            cboShape_OA(i).Items.Add("ｶｸﾋﾟﾀ")
            cboShape_OA(i).Items.Add("角形")
            cboShape_OA(i).Items.Add("防風板ﾌﾗｯﾄ")
            cboShape_OA(i).Items.Add("防風板ﾌﾗｯﾄ(覆い付)")
            cboUse_OA(i).Items.Add("標準")
            cboUse_OA(i).Items.Add("防音用")
            cboUse_OA(i).Items.Add("薄壁用")
            cboUse_OA(i).Items.Add("平形")
            cboUse_OA(i).Items.Add("寒冷地")
            ' The extra entry is added only when gIni.intEcoMode is 1, giving six uses instead of
            ' five; lstUse adds its sixth code under the same test.
            If gIni.intEcoMode = 1 Then 'V4.3.3 Eco-Plusコメント解除
                cboUse_OA(i).Items.Add("軒天")
            End If
            cboGarari_OA(i).Items.Add("なし")
            cboGarari_OA(i).Items.Add("あり")
            cboAmi_OA(i).Items.Add("なし")
            cboAmi_OA(i).Items.Add("防虫網")
            cboAmi_OA(i).Items.Add("防鳥網")
            ' Three entries here line up with the three codes 0, 1 and 2 in lstVB.
            cboVB_OA(i).Items.Add("FY品番")
            cboVB_OA(i).Items.Add("VB品番")
            cboVB_OA(i).Items.Add("他社")
            cboIro_OA(i).Items.Add("ｼﾙﾊﾞｰ")
            cboIro_OA(i).Items.Add("ﾌﾞﾗｯｸ/ｸﾞﾚｰ")
            cboIro_OA(i).Items.Add("ﾌﾞﾗｳﾝ/ﾍﾞｰｼﾞｭ")
            cboIro_OA(i).Items.Add("ﾎﾜｲﾄ/ｱｲﾎﾞﾘｰ")
            cboIro_OA(i).Items.Add("その他")
            cboFD_EA(i).Items.Add("FDなし")
            cboFD_EA(i).Items.Add("FDあり")
            cboZai_EA(i).Items.Add("標準(ｱﾙﾐ・鋼板)")
            cboZai_EA(i).Items.Add("ｽﾃﾝﾚｽ")
            cboShape_EA(i).Items.Add("標準(深形)")
            cboShape_EA(i).Items.Add("丸形")
            cboShape_EA(i).Items.Add("ﾍﾞﾝﾄｷｬｯﾌﾟ")
            cboShape_EA(i).Items.Add("ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有)")
            cboShape_EA(i).Items.Add("ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)")
            cboShape_EA(i).Items.Add("ｶｸﾋﾟﾀ")
            cboShape_EA(i).Items.Add("角形")
            cboShape_EA(i).Items.Add("防風板ﾌﾗｯﾄ")
            cboShape_EA(i).Items.Add("防風板ﾌﾗｯﾄ(覆い付)")
            cboUse_EA(i).Items.Add("標準")
            cboUse_EA(i).Items.Add("防音用")
            cboUse_EA(i).Items.Add("薄壁用")
            cboUse_EA(i).Items.Add("平形")
            cboUse_EA(i).Items.Add("寒冷地")
            If gIni.intEcoMode = 1 Then 'V4.3.3 Eco-Plusコメント解除
                cboUse_EA(i).Items.Add("軒天")
            End If
            cboGarari_EA(i).Items.Add("なし")
            cboGarari_EA(i).Items.Add("あり")
            cboAmi_EA(i).Items.Add("なし")
            cboAmi_EA(i).Items.Add("防虫網")
            cboAmi_EA(i).Items.Add("防鳥網")
            cboVB_EA(i).Items.Add("FY品番")
            cboVB_EA(i).Items.Add("VB品番")
            cboVB_EA(i).Items.Add("他社")
            cboIro_EA(i).Items.Add("ｼﾙﾊﾞｰ")
            cboIro_EA(i).Items.Add("ﾌﾞﾗｯｸ/ｸﾞﾚｰ")
            cboIro_EA(i).Items.Add("ﾌﾞﾗｳﾝ/ﾍﾞｰｼﾞｭ")
            cboIro_EA(i).Items.Add("ﾎﾜｲﾄ/ｱｲﾎﾞﾘｰ")
            cboIro_EA(i).Items.Add("その他")

            'Add V4.3.1 ---------------------------------------------------------------------------------
            cboQhiType(i).Items.Add("A2ﾀｲﾌﾟ")
            cboQhiType(i).Items.Add("Vﾀｲﾌﾟ")
            cboQhiHilo(i).Items.Add("強")
            cboQhiHilo(i).Items.Add("弱")
            cboQhiFD(i).Items.Add("FDなし")
            cboQhiFD(i).Items.Add("FDあり")
            cboQhiZai(i).Items.Add("標準(樹脂)")
            cboQhiZai(i).Items.Add("ｽﾃﾝﾚｽ")
            cboQhiShape(i).Items.Add("標準(丸形)")
            cboQhiShape(i).Items.Add("角形")
            cboQhiVB(i).Items.Add("FY品番")
            cboQhiVB(i).Items.Add("VB品番")
            cboQhiVB(i).Items.Add("他社")
            cboQhiIro(i).Items.Add("ｼﾙﾊﾞｰ")
            cboQhiIro(i).Items.Add("ﾌﾞﾗｯｸ/ｸﾞﾚｰ")
            cboQhiIro(i).Items.Add("ﾌﾞﾗｳﾝ/ﾍﾞｰｼﾞｭ")
            cboQhiIro(i).Items.Add("ﾎﾜｲﾄ/ｱｲﾎﾞﾘｰ")
            cboQhiIro(i).Items.Add("その他")
            '-----------------------------------------------------------------------------------------
        Next

        ' The code lists are not cleared before adding, unlike the combos above.
        With lstFD
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstZai
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstShape
            .Items.Add("0")
            .Items.Add("1")
            ' The codes are not in numeric order: position 2 holds 5, position 5 holds 71 and
            ' position 8 holds 8. So a shape's code comes from its position, not from
            ' SelectedIndex itself; for example, index 6 (角形) maps to code 4.
            .Items.Add("5")
            .Items.Add("2")
            .Items.Add("7")
            .Items.Add("71")
            .Items.Add("4")
            .Items.Add("3")
            .Items.Add("8")
        End With
        With lstUse
            .Items.Add("0")
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("6")
            .Items.Add("7")
            ' Guarded by the same flag as the sixth use entry, so when Eco mode is 1, index 5 maps
            ' to code 3; otherwise the list stops at index 4 with code 7.
            If gIni.intEcoMode = 1 Then 'V4.3.3 Eco-Plusコメント解除
                .Items.Add("3")
            End If
        End With
        With lstGarari
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstAmi
            .Items.Add("0")
            .Items.Add("1")
            .Items.Add("2")
        End With
        With lstVB
            .Items.Add("0")
            .Items.Add("1")
            .Items.Add("2") ' V4.3.1
        End With
        ' The colour codes are loaded by SetCodeFigureforList with the keys "Hood_Iro" and "Code2"
        ' instead of literals, so their count and order come from that call, not from this method.
        SetCodeFigureforList("Hood_Iro", "Code2", lstIro)
        '----- Add V4.3.1 -----
        With lstQhiType_0
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstQhiHilo
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstQhiFD
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstQhiZai
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstQhiShape
            .Items.Add("0")
            .Items.Add("1")
        End With
        With lstQhiVB
            .Items.Add("0")
            .Items.Add("1")
            .Items.Add("2") ' V4.3.1
        End With
        ' The Qhi colour codes come from the same source and keys as lstIro, so both colour combos
        ' share one code sequence.
        SetCodeFigureforList("Hood_Iro", "Code2", lstQhiIro)
        '----------------------

        optHiLo(0) = optHiLo_0
        ' These option-button arrays are not used in this method, so where they are filled within
        ' it does not matter to the code here.
        optHiLo(1) = optHiLo_1
        optAirInType(0) = optAirInType_0
        optAirInType(1) = optAirInType_1
        optAirInType(2) = optAirInType_2
        optAirInHiLo(0) = optAirInHiLo_0
        optAirInHiLo(1) = optAirInHiLo_1

        With cboSW
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Items.Clear()
            ' The four entries map by position to codes 0 to 3 in lstSW; for example, selecting
            ' index 2 (常時のみあり) gives code 2.
            .Items.Add("両方あり")
            .Items.Add("両方なし")
            .Items.Add("常時のみあり")
            .Items.Add("局所のみあり")
        End With
        With lstSW
            .Items.Add("0")
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("3")
        End With
        With cboSWC
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Items.Clear()
            ' A two-entry on/off choice whose positions match codes 0 and 1 in lstSWC.
            .Items.Add("なし")
            .Items.Add("あり")
        End With
        With lstSWC
            .Items.Add("0")
            .Items.Add("1")
        End With

        ' The message-label arrays use the same 0/1 slot index as the hood controls, so slot i's
        ' label pairs with slot i's combos.
        lblMsgHood_OA(0) = lblMsgHood_OA_0
        lblMsgHood_OA(1) = lblMsgHood_OA_1
        lblMsgHood_EA(0) = lblMsgHood_EA_0
        lblMsgHood_EA(1) = lblMsgHood_EA_1

        '
        '風量データのないコントロール
        '
        lblMsgHoodQhi(0) = lblMsgHoodQhi_0
        ' As with the other arrays, both elements must be set here, because code that indexes
        ' lblMsgHoodQhi by slot finds an empty element otherwise.
        lblMsgHoodQhi(1) = lblMsgHoodQhi_1


    End Sub
#End Region


End Class
