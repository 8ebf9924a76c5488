' Handles the OK button of a dialog that edits the base settings for two equipment entries, index
' 0 (常時機器 in the messages) and index 1 (局所機器). Pressing OK first checks whether any active hood or
' Q-hi panel reports that no hood matches its conditions, and if one does, the dialog stays open.
' Otherwise UpdateBukkenData copies the combo and option choices into KikiBaseFlgNew, compares
' them with the previous values and warns when equipment must be re-selected. The handler then
' calls CalcNeedQforflexSelect for each grid row, writes a hood description to frmMain and copies
' the switch combos before closing with OK.
Option Strict Off
Option Explicit On

Partial Public Class diaKiki
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns True on every path. A combo with SelectedIndex -1 makes Items.Item throw
	''' ArgumentOutOfRangeException before anything after it is written.
	''' </summary>
	Private Function UpdateBukkenData() As Boolean
		Dim intY As Short, intX As Short
		Dim IsAirInAll_0 As Short 'KikiBaseFlgの給気機器の設定に変更があるか否か
		Dim rec As Short

		' Taken before the loop below writes KikiBaseFlgNew. The change checks further down
		' compare each field against these entries.
		Dim KikiBaseOld(1) As KikiBase
		For rec = 0 To 1
			KikiBaseOld(rec) = KikiBaseFlgNew(rec)
		Next

		'給気の設定を取得
		intY = 0
		intX = 0
		intY = 0
		' Runs for index 0 and then 1. Each combo's SelectedIndex picks the code held at the same
		' position in a parallel list (lstFD, lstZai and so on), so each list must keep the same
		' order as its combo.
		Do Until intY >= 2

			With KikiBaseFlgNew(intY)
				intX = 1

				.FD_OA = CShort(lstFD.Items.Item(cboFD_OA(intY).SelectedIndex))
				.Zai_OA = CShort(lstZai.Items.Item(cboZai_OA(intY).SelectedIndex))
				.Shape_OA = CShort(lstShape.Items.Item(cboShape_OA(intY).SelectedIndex))
				.Use_OA = CShort(lstUse.Items.Item(cboUse_OA(intY).SelectedIndex))
				.Garari_OA = CShort(lstGarari.Items.Item(cboGarari_OA(intY).SelectedIndex))
				.Ami_OA = CShort(lstAmi.Items.Item(cboAmi_OA(intY).SelectedIndex))
				.VB_OA = CShort(lstVB.Items.Item(cboVB_OA(intY).SelectedIndex))
				.Iro_OA = CStr(lstIro.Items.Item(cboIro_OA(intY).SelectedIndex))

				intX = 0

				.FD_EA = CShort(lstFD.Items.Item(cboFD_EA(intY).SelectedIndex))
				.Zai_EA = CShort(lstZai.Items.Item(cboZai_EA(intY).SelectedIndex))
				.Shape_EA = CShort(lstShape.Items.Item(cboShape_EA(intY).SelectedIndex))
				.Use_EA = CShort(lstUse.Items.Item(cboUse_EA(intY).SelectedIndex))
				.Garari_EA = CShort(lstGarari.Items.Item(cboGarari_EA(intY).SelectedIndex))
				.Ami_EA = CShort(lstAmi.Items.Item(cboAmi_EA(intY).SelectedIndex))
				.VB_EA = CShort(lstVB.Items.Item(cboVB_EA(intY).SelectedIndex))
				.Iro_EA = CStr(lstIro.Items.Item(cboIro_EA(intY).SelectedIndex))

				' lstQhiType is indexed per entry, unlike the other lists, which both entries
				' share.
				.QhiType = CShort(lstQhiType(intY).Items.Item(cboQhiType(intY).SelectedIndex))
				.QhiHiLo = CShort(lstQhiHilo.Items.Item(cboQhiHilo(intY).SelectedIndex))
				.QhiFD = CShort(lstQhiFD.Items.Item(cboQhiFD(intY).SelectedIndex))
				.QhiZai = CShort(lstQhiZai.Items.Item(cboQhiZai(intY).SelectedIndex))
				.QhiShape = CShort(lstQhiShape.Items.Item(cboQhiShape(intY).SelectedIndex))
				.QhiVB = CShort(lstQhiVB.Items.Item(cboQhiVB(intY).SelectedIndex))
				.QhiIro = CStr(lstQhiIro.Items.Item(cboQhiIro(intY).SelectedIndex))
				' CShort(True) is -1 in VB, so multiplying by -1 gives 1 when the option is
				' checked and 0 when it is not. Fields behind a hidden frame keep their old
				' values, so they never count as changed.
				If fra_HiLo.Visible = True Then .HiLo = CShort(optHiLo(1).Checked) * -1 * 1
				If fra_In.Visible = True Then
					' Gives 1 when option 1 is checked, 2 when option 2 is checked, and 0 when
					' neither is. For example, option 2 checked: 0 + (-1)(-1)(2) = 2.
					.AirInType = CShort(optAirInType(1).Checked) * -1 * 1 + CShort(optAirInType(2).Checked) * -1 * 2
					.AirInHiLo = CShort(optAirInHiLo(1).Checked) * -1 * 1
				End If

				' Both entries get the same switch values, because cboSWC and cboSW are single
				' controls.
				If fra_Sw.Visible = True Then
					.SwType = CShort(lstSWC.Items.Item(cboSWC.SelectedIndex))
					.SWFlg = CShort(lstSW.Items.Item(cboSW.SelectedIndex))
				End If

				' Entry 0 reads optKW_D and entry 1 reads optKW_V, each only while its group is
				' enabled.
				If intY = 0 Then If gpKW_KWC_0.Enabled = True Then KikiBaseFlgNew(0).QhiKW_KWC = CShort(optKW_D(1).Checked) * -1 * 1
				If intY = 1 Then If gpKW_KWC_1.Enabled = True Then KikiBaseFlgNew(1).QhiKW_KWC = CShort(optKW_V(1).Checked) * -1 * 1

			End With

			intY = intY + 1
		Loop

		Dim intNoBunruiIdx As Short
		Dim intKikiX As Integer
		Dim intKikiStyle As Short
		Dim KikiChanged As Short

		' When mintRevSw is 1, every change check and warning below is skipped.
		If mintRevSw = 1 Then
		Else
			KikiChanged = 0
			IsAirInAll_0 = 0
			intNoBunruiIdx = 0

			With frmMain.flexSelect
				' The warnings only matter if at least one grid row from index 3 onward has
				' non-blank text in column 23.
				For intY = 3 To .Rows.Count - 1
					If Trim(.Item(intY, 23)) <> "" Then
						intNoBunruiIdx = 1
					End If

				Next
				If intNoBunruiIdx = 1 Then
					For intY = 0 To 1
						With KikiBaseFlgNew(intY)

							intX = 1

							' KikiChanged only ever moves from 0 to 1, so one differing field in
							' either entry is enough to show the message.
							If .FD_OA <> KikiBaseOld(intY).FD_OA Then
								KikiChanged = 1
							End If
							If .Zai_OA <> KikiBaseOld(intY).Zai_OA Then
								KikiChanged = 1
							End If
							If .Shape_OA <> KikiBaseOld(intY).Shape_OA Then
								KikiChanged = 1
							End If
							If .Use_OA <> KikiBaseOld(intY).Use_OA Then
								KikiChanged = 1
							End If
							If .Garari_OA <> KikiBaseOld(intY).Garari_OA Then
								KikiChanged = 1
							End If
							If .Ami_OA <> KikiBaseOld(intY).Ami_OA Then
								KikiChanged = 1
							End If
							If .VB_OA <> KikiBaseOld(intY).VB_OA Then
								KikiChanged = 1
							End If
							If .Iro_OA <> KikiBaseOld(intY).Iro_OA Then
								KikiChanged = 1
							End If


							intX = 0

							If .FD_EA <> KikiBaseOld(intY).FD_EA Then
								KikiChanged = 1
							End If
							If .Zai_EA <> KikiBaseOld(intY).Zai_EA Then
								KikiChanged = 1
							End If
							If .Shape_EA <> KikiBaseOld(intY).Shape_EA Then
								KikiChanged = 1
							End If
							If .Use_EA <> KikiBaseOld(intY).Use_EA Then
								KikiChanged = 1
							End If
							If .Garari_EA <> KikiBaseOld(intY).Garari_EA Then
								KikiChanged = 1
							End If
							If .Ami_EA <> KikiBaseOld(intY).Ami_EA Then
								KikiChanged = 1
							End If
							If .VB_EA <> KikiBaseOld(intY).VB_EA Then
								KikiChanged = 1
							End If
							If .Iro_EA <> KikiBaseOld(intY).Iro_EA Then
								KikiChanged = 1
							End If

							If .QhiType <> KikiBaseOld(intY).QhiType Then
								KikiChanged = 1
							End If
							' The KW_KWC value is compared only when QhiType is 4.
							If .QhiType = 4 Then If .QhiKW_KWC <> KikiBaseOld(intY).QhiKW_KWC Then KikiChanged = 1

							If .QhiHiLo <> KikiBaseOld(intY).QhiHiLo Then
								KikiChanged = 1
							End If
							If .QhiFD <> KikiBaseOld(intY).QhiFD Then
								KikiChanged = 1
							End If
							If .QhiZai <> KikiBaseOld(intY).QhiZai Then
								KikiChanged = 1
							End If
							If .QhiShape <> KikiBaseOld(intY).QhiShape Then
								KikiChanged = 1
							End If
							If .QhiVB <> KikiBaseOld(intY).QhiVB Then
								KikiChanged = 1
							End If
							If .QhiIro <> KikiBaseOld(intY).QhiIro Then
								KikiChanged = 1
							End If
							If fra_HiLo.Visible = True Then If .HiLo <> KikiBaseOld(intY).HiLo Then KikiChanged = 1
							' A change of AirInType sets IsAirInAll_0 instead of KikiChanged and
							' leads to the separate check below. AirInHiLo counts only when
							' AirInType is 1.
							If fra_In.Visible = True Then If .AirInType <> KikiBaseOld(intY).AirInType Then IsAirInAll_0 = 1
							If fra_In.Visible = True Then If .AirInType = 1 Then If .AirInHiLo <> KikiBaseOld(intY).AirInHiLo Then KikiChanged = 1
							If fra_Sw.Visible = True Then If .SwType <> KikiBaseOld(intY).SwType Then KikiChanged = 1
							If fra_Sw.Visible = True Then If .SWFlg <> KikiBaseOld(intY).SWFlg Then KikiChanged = 1

						End With
					Next
					If KikiChanged = 1 Then
						MsgBox("機器選定に関わる物件情報が変更されています。" & vbCrLf & "『再自動選定』ボタンを押して機器を再選定して下さい。", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "機器基本設定変更")
					End If

					' Only entry 0's new AirInType decides the test. When it is 0, the message
					' shows if any row's kiki flag gives IsPaipe_All_In = 1. When it is 1, the
					' message shows if any row has 9 in column 40. For 2, intX stays 0 and nothing
					' is shown.
					If IsAirInAll_0 = 1 Then
						intX = 0
						If KikiBaseFlgNew(0).AirInType = 0 Then
							intKikiStyle = 3
							For intY = 3 To .Rows.Count - 1
								intKikiX = CLngSafty(.Item(intY, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg_N))
								If IsPaipe_All_In(intKikiX) = 1 Then
									intX = 1
								End If

							Next
						ElseIf KikiBaseFlgNew(0).AirInType = 1 Then
							intKikiStyle = 9
							For intY = 3 To .Rows.Count - 1
								If .Item(intY, 40) = intKikiStyle Then
									intX = 1
								End If

							Next
						End If
						If intX = 1 Then
							MsgBox("選定済みの「給気機器」は 設定した内容と違います。" & vbCrLf & "『再自動選定』ボタンを押して機器を再選定して下さい。", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "機器基本設定変更")
						End If
					End If
				End If
			End With
		End If

		' Location 0 to 5 maps to regions Ⅰ to Ⅵ. Any other value leaves the label text as it was.
		Select Case L_W.Location
			Case 0
				frmMain.lblStatic6_13.Text = "Ⅰ地域"
			Case 1
				frmMain.lblStatic6_13.Text = "Ⅱ地域"
			Case 2
				frmMain.lblStatic6_13.Text = "Ⅲ地域"
			Case 3
				frmMain.lblStatic6_13.Text = "Ⅳ地域"
			Case 4
				frmMain.lblStatic6_13.Text = "Ⅴ地域"
			Case 5
				frmMain.lblStatic6_13.Text = "Ⅵ地域"
		End Select
		frmMain.lblKanki_3.Visible = True
		frmMain.lblKanki_5.Visible = True
		frmMain.lblKekka_3.Visible = True
		frmMain.lblKekka_4.Visible = True
		frmMain.lblKekka_5.Visible = True
		frmMain.lblVC_2.Visible = True
		frmMain.lblVC_3.Visible = True
		frmMain.lblTekigou_1.Visible = True

		UpdateBukkenData = True

	End Function

	Private Sub OK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_Button.Click
		Dim intY As Short
		Dim intMsgQhi As Short
		Dim smsg1 As String
		Dim strFDx As String
		Dim xxx_OA As Short
		Dim xxx_Qhi As Short

		intMsgQhi = 0
		smsg1 = ""
		' A panel whose Tag is "OFF" is skipped. Otherwise, if its label shows the no-hood text, a
		' line naming that panel is added to smsg1, with vbCrLf between entries.
		If pan_Qhi_0.Tag = "OFF" Then
		ElseIf lblMsgHoodQhi_0.Text = "選択条件のフードはありません。" Then
			intMsgQhi = 1
			If smsg1 <> "" Then smsg1 = smsg1 & vbCrLf
			smsg1 = smsg1 & "　・常時機器　Q-hiﾌｧﾝ"
		End If
		If pan_HoodOA_0.Tag = "OFF" Then
		ElseIf lblMsgHood_OA_0.Text = "選択条件のフードはありません。" Then
			intMsgQhi = 1
			If smsg1 <> "" Then smsg1 = smsg1 & vbCrLf
			smsg1 = smsg1 & "　・常時機器　屋外フード設定(給気)"
		End If
		If pan_HoodEA_0.Tag = "OFF" Then
		ElseIf lblMsgHood_EA_0.Text = "選択条件のフードはありません。" Then
			intMsgQhi = 1
			If smsg1 <> "" Then smsg1 = smsg1 & vbCrLf
			smsg1 = smsg1 & "　・常時機器　屋外フード設定(排気)"
		End If
		If pan_Qhi_1.Tag = "OFF" Then
		ElseIf lblMsgHoodQhi_1.Text = "選択条件のフードはありません。" Then
			intMsgQhi = 1
			If smsg1 <> "" Then smsg1 = smsg1 & vbCrLf
			smsg1 = smsg1 & "　・局所機器　Q-hiﾌｧﾝ"
		End If
		If pan_HoodOA_1.Tag = "OFF" Then
		ElseIf lblMsgHood_OA_1.Text = "選択条件のフードはありません。" Then
			intMsgQhi = 1
			If smsg1 <> "" Then smsg1 = smsg1 & vbCrLf
			smsg1 = smsg1 & "　・局所機器　屋外フード設定(給気)"
		End If
		If pan_HoodEA_1.Tag = "OFF" Then
		ElseIf lblMsgHood_EA_1.Text = "選択条件のフードはありません。" Then
			intMsgQhi = 1
			If smsg1 <> "" Then smsg1 = smsg1 & vbCrLf
			smsg1 = smsg1 & "　・局所機器　屋外フード設定(排気)"
		End If

		' Exits before UpdateBukkenData, so no setting is written and the dialog stays open.
		If intMsgQhi = 1 Then
			MsgBox("選択条件のフードがありません。" & vbCrLf & "設定条件を変えて下さい。" & vbCrLf & smsg1, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "機器基本設定変更")
			Exit Sub
		End If

		' The Boolean result is not used.
		UpdateBukkenData()

		' Runs only after the new settings are written, starting at grid row 3 like the scans
		' above.
		For intY = 3 To frmMain.flexSelect.Rows.Count - 1
			CalcNeedQforflexSelect(intY)
		Next

		strFDx = ""
		' The description is built from entry 0 only. The outdoor-hood panel takes priority over
		' the Q-hi panel, and if neither is enabled, the label is cleared. For example, Zai_OA 1,
		' Shape_OA 2, Use_OA 0 and FD_OA 1 give "ｽﾃﾝﾚｽ ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有) 標準 (FD付)". Codes not listed
		' here add nothing.
		If pan_HoodOA_0.Enabled = True Then
			Select Case KikiBaseFlgNew(0).Zai_OA
				Case 0 : strFDx = "標準(ｱﾙﾐ・鋼板)"
				Case 1 : strFDx = "ｽﾃﾝﾚｽ"
			End Select
			xxx_OA = KikiBaseFlgNew(0).Shape_OA
			If xxx_OA = 0 Then strFDx = strFDx & " 深形"
			If xxx_OA = 1 Then strFDx = strFDx & " 丸形"
			If xxx_OA = 2 Then strFDx = strFDx & " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有)"
			If xxx_OA = 3 Then strFDx = strFDx & " ﾌﾗｯﾄ(防風板)"
			If xxx_OA = 4 Then strFDx = strFDx & " 角形"
			If xxx_OA = 5 Then strFDx = strFDx & " ﾍﾞﾝﾄｷｬｯﾌﾟ"
			If xxx_OA = 7 Then strFDx = strFDx & " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)"
			If xxx_OA = 71 Then strFDx = strFDx & " ｶｸﾋﾟﾀ"
			If xxx_OA = 8 Then strFDx = strFDx & " 防風板ﾌﾗｯﾄ(覆い付)"
			Select Case KikiBaseFlgNew(0).Use_OA
				Case 0 : strFDx = strFDx & " 標準"
				Case 1 : strFDx = strFDx & " 防音用"
				Case 2 : strFDx = strFDx & " 薄壁用"
				Case 6 : strFDx = strFDx & " 平形"
				Case 7 : strFDx = strFDx & " 寒冷地"
			End Select
			xxx_OA = KikiBaseFlgNew(0).FD_OA
			If xxx_OA = 1 Then strFDx = strFDx & " (FD付)"
		ElseIf pan_Qhi_0.Enabled = True Then
			Select Case KikiBaseFlgNew(0).QhiZai
				Case 0 : strFDx = "標準(樹脂)"
				Case 1 : strFDx = "ｽﾃﾝﾚｽ"
			End Select
			Select Case KikiBaseFlgNew(0).QhiShape
				Case 0 : strFDx = strFDx & " 丸形"
				Case 1 : strFDx = strFDx & " 角形"
			End Select

			xxx_Qhi = KikiBaseFlgNew(0).QhiFD
			If xxx_Qhi = 1 Then strFDx = strFDx & " (FD付)"
		End If

		frmMain.lblStatic6_11.Text = strFDx

		' Setting SelectedIndex raises frmMain's SelectedIndexChanged events when the index
		' changes, and mintSwFlg stays 1 only while the two assignments run.
		frmMain.mintSwFlg = 1
		frmMain.cboSW.SelectedIndex = cboSW.SelectedIndex
		frmMain.cboSWC.SelectedIndex = cboSWC.SelectedIndex
		frmMain.mintSwFlg = 0

		' Setting DialogResult before Close lets the caller of ShowDialog see OK.
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Close()

	End Sub

End Class
