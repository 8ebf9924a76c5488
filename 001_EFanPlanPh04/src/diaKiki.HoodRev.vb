' Handles the confirm button that re-selects hoods for every equipment row on the main form. It
' first checks each enabled hood panel (Q-hi fan, outdoor supply and outdoor exhaust, for both the
' always-on and the local equipment groups) for the no-matching-hood message, and stops with a
' list of the failing panels if any show it. Once the diaHoodChg dialog is accepted, it saves the
' settings, recalculates each room row and builds a material/shape summary for the main form. It
' then runs HoodRev over every row of frmMain.flexSelect and then flexOther, calling setNowBaseFlg
' with 0 and then 1 so that it matches the intSw grid switch HoodRev receives. HoodRev looks up
' the row's equipment, takes hood codes from mTarKikiBaseFlg or mtargetKikiBaseInout depending on
' the in/out type, resolves a hood part number and writes it back, plus scaled air volumes for
' flexSelect rows.
Partial Public Class diaKiki
    Inherits System.Windows.Forms.Form

    Private Sub cmdHoodRev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHoodRev.Click
        Dim intR1, intC1, intR2, intC2, intHoodChg As Int16
        Dim intMessage As Int16 = 0
        Dim strMsg As String = ""
        Dim intRow As Int16
        Dim intKikiFlg As Integer
        Dim strZaisitu, strShape, strYoto, strKiki As String
        Dim mintSw As Int16
        Dim lngRC As Int16

        ' フードの再設定条件をチェック
        If pan_Qhi_0.Tag = "OFF" Then
            'Q-hi_0フード選択不可の状態　ＯＫ
        Else
            ' A panel whose Tag is "OFF" is skipped. Otherwise, a message label showing the
            ' no-matching-hood text marks it as failed: intMessage latches to 1 and the panel adds
            ' one line to strMsg, with vbCrLf inserted only between entries.
            If Me.lblMsgHoodQhi_0.Text = "選択条件のフードはありません。" Then
                intMessage = 1
                If (strMsg <> "") Then
                    strMsg &= vbCrLf
                End If
                strMsg &= "　・常時機器　Q-hiﾌｧﾝ"
            End If
        End If
        If pan_HoodOA_0.Tag = "OFF" Then
            'OAフード_0選択不可の状態　ＯＫ
        Else
            If Me.lblMsgHood_OA_0.Text = "選択条件のフードはありません。" Then
                intMessage = 1
                If (strMsg <> "") Then
                    strMsg &= vbCrLf
                End If
                strMsg &= "　・常時機器　屋外フード設定(給気)"
            End If
        End If
        If pan_HoodEA_0.Tag = "OFF" Then
            'EAフード_0選択不可の状態　ＯＫ
        Else
            If Me.lblMsgHood_EA_0.Text = "選択条件のフードはありません。" Then
                intMessage = 1
                If (strMsg <> "") Then
                    strMsg &= vbCrLf
                End If
                strMsg &= "　・常時機器　屋外フード設定(排気)"
            End If
        End If

        If pan_Qhi_1.Tag = "OFF" Then
            'Q-hi_1フード選択不可の状態　ＯＫ
        Else
            If Me.lblMsgHoodQhi_1.Text = "選択条件のフードはありません。" Then
                intMessage = 1
                If (strMsg <> "") Then
                    strMsg &= vbCrLf
                End If
                strMsg &= "　・局所機器　Q-hiﾌｧﾝ"
            End If
        End If
        If pan_HoodOA_1.Tag = "OFF" Then
            'OAフード_1選択不可の状態　ＯＫ
        Else
            If Me.lblMsgHood_OA_1.Text = "選択条件のフードはありません。" Then
                intMessage = 1
                If (strMsg <> "") Then
                    strMsg &= vbCrLf
                End If
                strMsg &= "　・局所機器　屋外フード設定(給気)"
            End If
        End If
        If pan_HoodEA_1.Tag = "OFF" Then
            'EAフード_1選択不可の状態　ＯＫ
        Else
            If Me.lblMsgHood_EA_1.Text = "選択条件のフードはありません。" Then
                intMessage = 1
                If (strMsg <> "") Then
                    strMsg &= vbCrLf
                End If
                strMsg &= "　・局所機器　屋外フード設定(排気)"
            End If
        End If

        ' Any failure returns before the change dialog opens, so nothing is saved or recalculated.
        ' For example, if only the local supply and exhaust panels fail, the box lists exactly
        ' those two lines.
        If intMessage = 1 Then
            MsgBox("選択条件のフードがありません。" & vbCrLf & "設定条件を変えて下さい。" & vbCrLf & strMsg, MsgBoxStyle.Information, "機器基本設定変更")
            Return
        End If


        '設備室のフードを変更
        intHoodChg = 0
        ' Cancel disposes the dialog and leaves this form open with no changes. Otherwise
        ' mintHoodChg is read before Dispose and passed to every HoodRev call, where the values 2
        ' and 3 leave supply or exhaust rows unchanged.
        If diaHoodChg.ShowDialog = DialogResult.Cancel Then
            diaHoodChg.Dispose()
        Else
            intHoodChg = diaHoodChg.mintHoodChg
            diaHoodChg.Dispose()

            ' mintRevSw is 1 only for the duration of the UpdateBukkenData call and is reset to 0
            ' right after it.
            mintRevSw = 1
            Call UpdateBukkenData()
            mintRevSw = 0

            '室を一括計算対象変更
            For lngRC = 3 To frmMain.flexSelect.Rows.Count - 1
                ' flexSelect data rows start at index 3, here and in the HoodRev pass below. The
                ' loop counter is Int16, so the row count must stay within that range.
                CalcNeedQforflexSelect(lngRC)
            Next

            Dim strZai As String = ""
            ' The summary label is built from KikiBaseFlgNew(0), and the outdoor panel wins when
            ' both it and the Q-hi panel are enabled. Material starts the string, while shape, use
            ' and FD append space-prefixed words; an unlisted code adds nothing. For example,
            ' Zai_OA=1, Shape_OA=4, Use_OA=0, FD_OA=1 gives "ｽﾃﾝﾚｽ 角形 標準 (FD付)". If neither panel
            ' is enabled, the label is cleared.
            If pan_HoodOA_0.Enabled = True Then
                Select Case KikiBaseFlgNew(0).Zai_OA
                    Case 0 : strZai = "標準(ｱﾙﾐ・鋼板)"
                    Case 1 : strZai = "ｽﾃﾝﾚｽ"
                End Select
                Select Case KikiBaseFlgNew(0).Shape_OA
                    Case 0 : strZai &= " 深形"
                    Case 1 : strZai &= " 丸形"
                    Case 2 : strZai &= " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ有)"
                    Case 3 : strZai &= " ﾌﾗｯﾄ(防風板)"
                    Case 4 : strZai &= " 角形"
                    Case 5 : strZai &= " ﾍﾞﾝﾄｷｬｯﾌﾟ"
                    Case 7 : strZai &= " ﾋﾟﾀﾝｺ(ｽﾘｯﾄ無)"
                    Case 71 : strZai &= " ｶｸﾋﾟﾀ"
                    Case 8 : strZai &= " 防風板ﾌﾗｯﾄ(覆い付)"
                End Select

                Select Case KikiBaseFlgNew(0).Use_OA
                    Case 0 : strZai &= " 標準"
                    Case 1 : strZai &= " 防音用"
                    Case 2 : strZai &= " 薄壁用"
                    Case 6 : strZai &= " 平形"
                    Case 7 : strZai &= " 寒冷地"
                End Select
                Select Case KikiBaseFlgNew(0).FD_OA
                    Case 1 : strZai &= " (FD付)"
                End Select
            ElseIf pan_Qhi_0.Enabled = True Then
                Select Case KikiBaseFlgNew(0).QhiZai
                    Case 0 : strZai = "標準(樹脂)"
                    Case 1 : strZai = "ｽﾃﾝﾚｽ"
                End Select
                Select Case KikiBaseFlgNew(0).QhiShape
                    Case 0 : strZai &= " 丸形"
                    Case 1 : strZai &= " 角形"
                End Select

                Select Case KikiBaseFlgNew(0).QhiFD
                    Case 1 : strZai &= " (FD付)"
                End Select
            End If
            frmMain.lblStatic6_11.Text = strZai


            intR1 = 0
            intC1 = 0
            intR2 = 0
            intC2 = 0
            strZaisitu = ""
            strYoto = ""
            strShape = ""
            strKiki = ""
            intRow = 0
            intKikiFlg = 0
            mintSw = 0
            mintSw = 0
            Call setNowBaseFlg(mintSw)
            ' The current cell of each grid is saved before its pass and restored afterwards, so
            ' the selection the user had survives the rewrite.
            intR1 = frmMain.flexSelect.Row
            intC1 = frmMain.flexSelect.Col

            For lngRC = 3 To frmMain.flexSelect.Rows.Count - 1
                strZaisitu = Trim(frmMain.flexSelect.Item(lngRC, 23))
                strShape = GetMainPN(strZaisitu)
                intKikiFlg = GetKikiFlg_N(strShape)
                ' Rows whose duct switch column holds 1 are changed only when IsPaipe_All returns
                ' 1 for the row's equipment flag; all other rows always go to HoodRev. HoodRev
                ' itself skips equipment that has no hood size.
                If CLngSafty(frmMain.flexSelect.Item(lngRC, SelectTextMatrixIndex.gcintSelectIdx_DuctSw)) = 1 Then
                    If IsPaipe_All(intKikiFlg) = 1 Then
                        Call HoodRev(mintSw, lngRC, intHoodChg)
                    End If
                Else
                    Call HoodRev(mintSw, lngRC, intHoodChg)
                End If
            Next
            mintSw = 1
            Call setNowBaseFlg(mintSw)
            intR2 = frmMain.flexOther.Row
            intC2 = frmMain.flexOther.Col
            ' flexOther data rows start at index 1, unlike flexSelect.
            For lngRC = 1 To frmMain.flexOther.Rows.Count - 1
                Call HoodRev(mintSw, lngRC, intHoodChg)
            Next

            frmMain.flexSelect.Row = intR1
            frmMain.flexSelect.Col = intC1
            frmMain.flexOther.Row = intR2
            frmMain.flexOther.Col = intC2

            ' mintSwFlg is 1 only while this dialog's combo indexes are copied into frmMain's
            ' cboSW and cboSWC.
            frmMain.mintSwFlg = 1
            frmMain.cboSW.SelectedIndex = cboSW.SelectedIndex
            frmMain.cboSWC.SelectedIndex = cboSWC.SelectedIndex
            frmMain.mintSwFlg = 0

            ' Setting DialogResult to OK before Close lets the caller that opened this dialog see
            ' that the change was applied.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        End If
    End Sub
    '****************************************************************
    'データーの更新
    '
    '****************************************************************
    Private Sub HoodRev(ByVal intSw As Int16, ByVal intRow As Int16, ByVal intHoodChg As Int16)
        Dim intInOut, intMode As Int16
        Dim intInterLockCount As Int16 = 0
        Dim intDaisu2 As Int16 = 0
        Dim intDaisu3 As Int16 = 0
        Dim intZaisitu As Int16 = 0
        Dim strPn As String = ""
        Dim strHinmei2 As String = ""
        Dim strMainPN As String = ""
        Dim strHinmei_PnColor As String = ""
        Dim intQfanSize As Int16 = 0
        Dim intKikiFlg As Integer = 0
        Dim intQfanZai As Int16 = 0
        Dim intQfanKeijyou As Int16 = 0
        Dim intKeijyo As Int16 = 0
        Dim intInterLockSw As Int16 = 0
        Dim intQfanVB As Int16 = 0
        Dim intQfanFD As Int16 = 0
        Dim intQfanSw As Int16 = 0
        Dim intHikkakeSw As Int16 = 0
        Dim intQfanD As Int16 = 0
        Dim intHikkake_Garari As Int16 = 0
        Dim intHikkake_Ami As Int16 = 0
        Dim strQfanIro As String = ""
        Dim intFDFinKeijyou As Int16 = 0
        Dim intKikiType As Int16
        Dim strFineHinban As String

        ' intSw selects the grid. With 0, the part number comes from flexSelect column 23 and
        ' results go to columns 26, 25 and 27. With any other value, it comes from flexOther
        ' column 6 and results go to columns 9, 8 and 10.
        If (intSw = 0) Then
            strPn = Trim(frmMain.flexSelect.Item(intRow, 23))
        Else
            strPn = Trim(frmMain.flexOther.Item(intRow, 6))
        End If
        strMainPN = basSetData.GetMainPN(strPn)

        intKikiFlg = basSetData.GetKikiFlg_N(strMainPN)
        '筐体番号の取得
        ' 機器データ読込
        gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(strMainPN, "'", "''") & "'"
        ' Only the first MstHinS0New row for the main part number is read. The query above doubles
        ' single quotes in the name so it fits inside the quoted SQL literal. If no row is found,
        ' intQfanSize stays 0 and the row is left untouched.
        gdbRDMst = gcmdMst.ExecuteReader

        '基本機種名・出力の読込
        If gdbRDMst.HasRows = False Then
            intQfanSize = 0
            intQfanD = 0
        Else
            Do While gdbRDMst.Read
                intQfanSize = CIntSafty(gdbRDMst.Item("HDNum").ToString)
                intQfanD = CIntSafty(gdbRDMst.Item("Kokei").ToString)
                Exit Do
            Loop
        End If
        gdbRDMst.Close()

        If intQfanSize = 0 Then
            Exit Sub
        End If

        ' intMode copies the in/out value but maps 2 onto 0, so it can index mtargetKikiBaseInout.
        ' A value of 3 sets intHikkakeSw and takes the Q-hi branch, so that array is only indexed
        ' in the other cases.
        intInOut = GetInOut(intKikiFlg)
        intMode = intInOut
        If intMode = 2 Then
            intMode = 0
        End If
        If intInOut = 3 Then
            intHikkakeSw = 1
        Else
            intHikkakeSw = 0
        End If
        If intHikkakeSw = 1 Then
            ' In the Q-hi branch every code comes from mTarKikiBaseFlg or a fixed value: material
            ' 0 maps to 93 and anything else to 91, shape 0 maps to 91 and anything else to 94,
            ' use is 0, the FD direction is 2, and the interlock code is 2 or 5 depending on
            ' mintNowBase_HinbanSw.
            If mTarKikiBaseFlg.QhiZai = 0 Then
                intQfanZai = 93
            Else
                intQfanZai = 91
            End If
            If mTarKikiBaseFlg.QhiShape = 0 Then
                intQfanKeijyou = 91 '丸形
            Else
                intQfanKeijyou = 94 '角形 
            End If
            intKeijyo = 0   '全設定で0
            If mintNowBase_HinbanSw = 0 Then
                intInterLockSw = 2
            Else
                intInterLockSw = 5
            End If
            intFDFinKeijyou = 2 'FD配管方向の付加型番 2:ﾃﾞﾌｫﾙﾄ
            intQfanVB = 0

            intQfanFD = mTarKikiBaseFlg.QhiFD
            intQfanSw = mTarKikiBaseFlg.QhiHiLo
            intQfanVB = mTarKikiBaseFlg.QhiVB
            strQfanIro = mTarKikiBaseFlg.QhiIro

        Else
            ' Outside the Q-hi branch, material, shape, use, louver and mesh come from the
            ' mtargetKikiBaseInout entry for this mode.
            intQfanZai = mtargetKikiBaseInout(intMode).Zai  '材質
            intQfanKeijyou = mtargetKikiBaseInout(intMode).Shape  '形状（widthとあっている）
            intKeijyo = mtargetKikiBaseInout(intMode).Use  '用途（widthとあっている）
            intHikkake_Garari = mtargetKikiBaseInout(intMode).Garari  'ｶﾞﾗﾘ
            intHikkake_Ami = mtargetKikiBaseInout(intMode).Ami  'あみ

            ' Mode 1 uses FD direction 0 and keeps the current hood when intHoodChg is 3; other
            ' modes use 1 and keep it when intHoodChg is 2. So with intHoodChg=2, only exhaust
            ' rows and Q-hi rows are re-selected.
            If intMode = 1 Then '排気
                intFDFinKeijyou = 0 'FD配管方向の付加型番 2:ﾃﾞﾌｫﾙﾄ
                If intHoodChg = 3 And intHikkakeSw = 0 Then Exit Sub 'OA給排気110%外の時変更なし
            Else
                intFDFinKeijyou = 1
                If intHoodChg = 2 Then Exit Sub '排気フード110%未満の時変更なし
            End If

            ' The interlock code written into the query's Wind filter is 1 (mode 0) or 0 (mode 1)
            ' when mintNowBase_HinbanSw is 0, and 4 or 3 otherwise.
            If mintNowBase_HinbanSw = 0 Then 'インタロック台数の変更
                If intMode = 0 Then
                    intInterLockSw = 1
                Else
                    intInterLockSw = 0
                End If
            Else
                If intMode = 0 Then
                    intInterLockSw = 4
                Else
                    intInterLockSw = 3
                End If
            End If
            intQfanFD = mtargetKikiBaseInout(intMode).FD
            intQfanVB = mtargetKikiBaseInout(intMode).VB
            strQfanIro = mtargetKikiBaseInout(intMode).Iro
            Select Case intInOut
                Case 1 : intQfanSw = mTarKikiBaseFlg.AirInHiLo
                Case Else : intQfanSw = mTarKikiBaseFlg.HiLo
            End Select
        End If

        intKikiType = 0
        intKikiType = basSetData.GetKikiType(intKikiFlg)
        ' getHoodHinban_Color is tried first; tblHinHood is queried directly only when it returns
        ' an empty string.
        strHinmei_PnColor = getHoodHinban_Color(intQfanD, intQfanZai, intQfanKeijyou, intKeijyo, intFDFinKeijyou, intHikkake_Garari, intHikkake_Ami, _
                                             intQfanFD, intQfanVB, strQfanIro, intKikiType)
        If strHinmei_PnColor = "" Then
            ' PlanGroupNo 1 selects the PES connection and any other value the SP one; the same
            ' group number also filters the query.
            If L_W.PlanGroupNo = 1 Then
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
            Else
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            End If

            gcmdMstHinAuto.CommandText = "select * from tblHinHood " & _
                                         "WHERE duct=" & intQfanD & " AND Zaisitu=" & intQfanZai & " AND Keijyou=" & intQfanKeijyou & " AND Youto=" & intKeijyo & " AND Wind=" & intInterLockSw & " AND Fuzoku_Garari=" & intHikkake_Garari & " AND Fuzoku_Musiami=" & intHikkake_Ami & " AND GroupNo=" & L_W.PlanGroupNo & _
                                         " order by FY_Hinban"
            ' Only the first row in FY_Hinban order is used. FD chooses the plain or FD columns,
            ' with the FD120 columns when the equipment type is 8, and VB 0/1/2 chooses FY, VB or
            ' Other. Any other FD or VB value leaves the result empty.
            gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
            If gdbRDMstHinAuto.HasRows = False Then
                strHinmei_PnColor = ""
            Else
                strHinmei_PnColor = ""
                Do While gdbRDMstHinAuto.Read
                    Select Case intQfanFD
                        Case 0
                            Select Case intQfanVB
                                Case 0 : strHinmei_PnColor = gdbRDMstHinAuto.Item("FY_Hinban").ToString
                                Case 1 : strHinmei_PnColor = gdbRDMstHinAuto.Item("VB_Hinban").ToString
                                Case 2 : strHinmei_PnColor = gdbRDMstHinAuto.Item("Other_Hinban").ToString
                            End Select
                        Case 1
                            If intKikiType = 8 Then
                                Select Case intQfanVB
                                    Case 0 : strHinmei_PnColor = gdbRDMstHinAuto.Item("FY_Hinban_FD120").ToString
                                    Case 1 : strHinmei_PnColor = gdbRDMstHinAuto.Item("VB_Hinban_FD120").ToString
                                    Case 2 : strHinmei_PnColor = gdbRDMstHinAuto.Item("Other_Hinban_FD120").ToString
                                End Select
                            Else
                                Select Case intQfanVB
                                    Case 0 : strHinmei_PnColor = gdbRDMstHinAuto.Item("FY_Hinban_FD").ToString
                                    Case 1 : strHinmei_PnColor = gdbRDMstHinAuto.Item("VB_Hinban_FD").ToString
                                    Case 2 : strHinmei_PnColor = gdbRDMstHinAuto.Item("Other_Hinban_FD").ToString
                                End Select
                            End If
                    End Select
                    Exit Do
                Loop
            End If
            gdbRDMstHinAuto.Close()
        End If
        ' A found part number is written along with its SetHinmei form. The column after it is
        ' filled from the column before the part number only when it still holds 0, so a nonzero
        ' value already there is kept.
        If strHinmei_PnColor <> "" Then
            strFineHinban = SetHinmei(strHinmei_PnColor)

            If intSw = 0 Then
                frmMain.flexSelect.Item(intRow, 26) = strHinmei_PnColor
                frmMain.flexSelect.Item(intRow, 25) = strFineHinban
                If frmMain.flexSelect.Item(intRow, 27) = 0 Then
                    frmMain.flexSelect.Item(intRow, 27) = frmMain.flexSelect.Item(intRow, 24)
                End If
            Else
                frmMain.flexOther.Item(intRow, 9) = strHinmei_PnColor
                frmMain.flexOther.Item(intRow, 8) = strFineHinban
                If frmMain.flexOther.Item(intRow, 10) = 0 Then
                    frmMain.flexOther.Item(intRow, 10) = frmMain.flexOther.Item(intRow, 7)
                End If
            End If
        Else
            ' When no part number is found, an FD hood on equipment type 8 has its columns cleared
            ' and zeroed; any other row is left as it was, and its air volumes are not touched.
            If (intQfanFD = 1 And intKikiType = 8) Then
                If intSw = 0 Then
                    frmMain.flexSelect.Item(intRow, 26) = strHinmei_PnColor
                    frmMain.flexSelect.Item(intRow, 25) = ""
                    frmMain.flexSelect.Item(intRow, 27) = 0
                Else
                    frmMain.flexOther.Item(intRow, 9) = strHinmei_PnColor
                    frmMain.flexOther.Item(intRow, 8) = ""
                    frmMain.flexOther.Item(intRow, 10) = 0
                End If
            Else
                Exit Sub
            End If
        End If

        '風量の入力
        If intSw = 0 Then
            ' Air volumes are refreshed only for flexSelect rows.
            Dim intVw_No As Int16 = 0
            Dim intSyscode As Int16 = 0
            Dim intLineNo As Int16 = 0
            Dim shtPaipeShitei As Int16 = 0
            Dim strTaisyou As String = ""
            Dim strJyuten As String = ""
            Dim strQhin As String = ""
            Dim shtRowCnt As Int16 = 0
            Dim shtLevelQhin() As String = {}
            Dim sngLevelQhin1(15) As Single
            Dim sngLevelQhin2(15) As Single
            Dim sngLevelQhin3(15) As Single
            Dim shtRVFlg(15) As Int16
            Dim intDaisu As Int16
            ' Get_Q_HinS1New fills three 16-entry level arrays and a flag array for this equipment
            ' and hood. Column 50 holds a 1-based system code, so a 0 there gives -1 and skips the
            ' update.
            Call Get_Q_HinS1New(strMainPN, strHinmei_PnColor, sngLevelQhin1, sngLevelQhin2, sngLevelQhin3, shtRVFlg, intVw_No)
            intSyscode = frmMain.flexSelect.Item(intRow, 50) - 1
            If intSyscode <> -1 Then
                ' The update happens only when level 2 is nonzero and the flag is 1. Each level is
                ' multiplied by the unit count in the Daisu column; for example, levels 100, 150,
                ' 200 with Daisu 2 write 200, 300, 400 into columns 16–18.
                If sngLevelQhin2(intSyscode) <> 0 And shtRVFlg(intSyscode) = 1 Then
                    intDaisu = CIntSafty(frmMain.flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_Daisu))
                    frmMain.flexSelect.Item(intRow, 16) = sngLevelQhin1(intSyscode) * intDaisu
                    frmMain.flexSelect.Item(intRow, 17) = sngLevelQhin2(intSyscode) * intDaisu
                    frmMain.flexSelect.Item(intRow, 18) = sngLevelQhin3(intSyscode) * intDaisu
                End If
            End If
        End If
    End Sub
End Class
