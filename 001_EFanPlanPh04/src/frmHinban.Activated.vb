' Populates frmHinban from the row currently selected on frmMain: flexSelect when gintHinbanSw is
' 0, flexOther when it is 1. The setup runs only while Me.Tag is "Initialize". The row's
' part-number cells drive a chain of master-table reads (tblHinDisplayList_ND, tbl_Hood,
' MstHin0New, MstHinS0New, MstHinS7, tbl_Hontai) through the shared global commands and readers.
' Each read opens its reader, uses the first row only, and closes it before the next query. The
' row is copied into rows 0 and 1 of flexHinbanDummy, and the labels, options and combos are
' filled from that copy and the master data, with hidden parallel lists mapping combo indexes to
' codes. When no part is set yet, a default cboKikiSyu entry is chosen from the room type instead;
' the duct, louver, colour and Qhi buttons, pictures and chkSw are then set, and Me.Tag becomes
' "START".
Partial Friend Class frmHinban
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated is raised each time the form becomes active again, so all the work sits inside the
    ''' Me.Tag = "Initialize" test and Tag is switched to "START" at the end. Tag must be
    ''' "Initialize" for a reload to happen. The one early exit, for room type "機器設定なし", closes the
    ''' form and leaves Tag unchanged.
    ''' </summary>
    Private Sub frmHinban_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' Picture file paths for lblHinban(0) to lblHinban(2); only indexes 0 to 2 are used.
        Dim strHinbanPic(3) As String
        ' Holds the area number of the selected row; it is 1-based, so it is decreased by one when
        ' indexing Area_Data.
        Dim mintGridCurrentRowidx As Short
        Dim eNPType As Short
        Dim HoodCtrlFlg As Short
        Dim buf As String
        ' KikiFlg_N code of the current row. It is first derived from the first part number via
        ' GetKikiFlg_N, then replaced by the grid column and by the MstHinS0New record when a part
        ' exists. It stays 0 when the first part cell is blank.
        Dim tmpKikiFlg_N As Integer
        ' Set only on the existing-part path; otherwise it stays 0 and is still copied into
        ' mintKikiFlg near the end.
        Dim TmpKikiFlg As Short
        Dim intQhiFlg As Short
        Dim inti As Short
        ' Fallback lstKikiType value for rooms that default to this link type; see the Location,
        ' PlanGroupNo and PlanNo mapping below.
        Dim CurrentLink As Short

        mintGridCurrentRowidx = 0

        ' Guard so the setup runs once per initialization; see the Tag assignment at the end.
        If Me.Tag = "Initialize" Then
            CurrentLink = 1

            '機器検索の準備

            Select Case L_W.Location
                ' Only plan group 1 with PlanNo 12, 32 or 35 changes the link: Locations 0 to 2
                ' give 22, Locations 3 to 7 give 21, and anything else keeps 1. For example,
                ' Location 4, group 1, plan 32 yields 21.
                Case 0, 1, 2
                    Select Case L_W.PlanGroupNo
                        Case 1
                            Select Case L_W.PlanNo
                                Case 12, 32, 35
                                    CurrentLink = 22
                            End Select
                    End Select
                Case 3, 4, 5, 6, 7
                    Select Case L_W.PlanGroupNo
                        Case 1
                            Select Case L_W.PlanNo
                                Case 12, 32, 35
                                    CurrentLink = 21
                            End Select
                    End Select
            End Select

            ' Both checkboxes mirror the L_W flags; only the value 1 checks them.
            If L_W.SelectSeisan_K = 1 Then
                chkSeisanFlg.Checked = True
            Else
                chkSeisanFlg.Checked = False
            End If


            If L_W.SelectSeisan2_K = 1 Then
                chkSeisanFlg2.Checked = True
            Else
                chkSeisanFlg2.Checked = False
            End If

            ' The display height of the first flexKiki row is stored in a form-level field.
            mintHinbanRowHeight = flexKiki.Rows(0).HeightDisplay

            HoodCtrlFlg = 0
            buf = ""
            ' First part-number cell of the selected row: column 23 in flexSelect, column 6 in
            ' flexOther. Any other switch value leaves buf empty and skips the whole block.
            If gintHinbanSw = 0 Then
                buf = CStr(frmMain.flexSelect(frmMain.flexSelect.Row, 23))
            ElseIf gintHinbanSw = 1 Then
                buf = CStr(frmMain.flexOther(frmMain.flexOther.Row, 6))
            End If

            If Trim(buf) <> "" Then
                tmpKikiFlg_N = GetKikiFlg_N(buf)

                ' The mesc<>1 filter applies when eco mode is 0, or when eco mode is on with
                ' customer 1 and plan group 1; otherwise every row is eligible. Only the first row
                ' in Node, RecNo order is read.
                If gIni.intEcoMode = 0 Then
                    gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND KikiFlg_N='" & tmpKikiFlg_N & "' AND mesc<>1 Order by Node,RecNo"
                Else
                    If gIni.intCustomer = 1 And L_W.PlanGroupNo = 1 Then
                        gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND KikiFlg_N='" & tmpKikiFlg_N & "' AND mesc<>1 Order by Node,RecNo"
                    Else
                        gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND KikiFlg_N='" & tmpKikiFlg_N & "' Order by Node,RecNo"
                    End If
                End If
                gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
                Do While gdbRDMstHinAuto.Read
                    ' HoodCtrl of the first matching row decides below whether the FD and VB
                    ' defaults come from mTarKikiBaseFlg (value 1) or from mtargetKikiBaseInout.
                    HoodCtrlFlg = CStr(gdbRDMstHinAuto.Item("HoodCtrl").ToString)
                    Exit Do
                Loop
                gdbRDMstHinAuto.Close()

                ' Runs when the cached base switch differs from the current one, and before
                ' mtargetKikiBaseInout and mTarKikiBaseFlg are read below.
                If mintNowBase_HinbanSw <> gintHinbanSw Then
                    setNowBaseFlg(gintHinbanSw)
                End If

                Dim KikiInOut As Short = 0
                ' The GetInOut result is folded before indexing: 2 becomes 0, and 3 becomes 1
                ' unless HoodCtrlFlg is 1. With HoodCtrlFlg 1 a 3 may remain, but that case reads
                ' mTarKikiBaseFlg and never indexes the array.
                KikiInOut = GetInOut(tmpKikiFlg_N)

                If KikiInOut = 2 Then
                    KikiInOut = 0
                End If

                If HoodCtrlFlg <> 1 Then
                    If KikiInOut = 3 Then
                        KikiInOut = 1
                    End If
                End If

                ' FD default: mTarKikiBaseFlg.QhiFD when HoodCtrlFlg is 1, otherwise the FD of the
                ' folded in/out entry. A value of 0 selects optFD_0 and any other value selects
                ' optFD_1. The tbl_Hood read below can still override this.
                If HoodCtrlFlg = 0 Then
                    If mtargetKikiBaseInout(KikiInOut).FD = 0 Then
                        'FFFD
                        optFD_0.Checked = True
                    Else
                        optFD_1.Checked = True
                    End If
                Else
                    If HoodCtrlFlg = 1 Then
                        If mTarKikiBaseFlg.QhiFD = 0 Then
                            'FFFD
                            optFD_0.Checked = True
                        Else
                            optFD_1.Checked = True
                        End If
                    Else
                        If mtargetKikiBaseInout(KikiInOut).FD = 0 Then
                            'FFFD
                            optFD_0.Checked = True
                        Else
                            optFD_1.Checked = True
                        End If
                    End If
                End If

                ' The VB default is picked the same way. Only 0, 1 and 2 map to cboFYVB indexes;
                ' other values leave the combo as it was. getVBFlg near the end may replace it.
                If HoodCtrlFlg = 0 Then
                    Select Case mtargetKikiBaseInout(KikiInOut).VB
                        Case 0
                            cboFYVB.SelectedIndex = 0
                        Case 1
                            cboFYVB.SelectedIndex = 1
                        Case 2
                            cboFYVB.SelectedIndex = 2
                    End Select
                Else
                    If HoodCtrlFlg = 1 Then
                        Select Case mTarKikiBaseFlg.QhiVB
                            Case 0
                                cboFYVB.SelectedIndex = 0
                            Case 1
                                cboFYVB.SelectedIndex = 1
                            Case 2
                                cboFYVB.SelectedIndex = 2
                        End Select
                    Else
                        Select Case mtargetKikiBaseInout(KikiInOut).VB
                            Case 0
                                cboFYVB.SelectedIndex = 0
                            Case 1
                                cboFYVB.SelectedIndex = 1
                            Case 2
                                cboFYVB.SelectedIndex = 2
                        End Select
                    End If
                End If

                ' Refills the hood combo according to HoodCtrlFlg, after the FD and VB defaults
                ' are set.
                SetHoodComboList(HoodCtrlFlg)

            End If

            ' 材質・形状・用途の設定

            buf = ""
            ' eNPType is reused for each code read from tbl_Hood. intQhiFlg is filled only later,
            ' from getVBFlg.
            eNPType = 0
            intQhiFlg = 0

            ' Second part-number cell: column 26 in flexSelect, column 9 in flexOther.
            If gintHinbanSw = 0 Then
                buf = CStr(frmMain.flexSelect(frmMain.flexSelect.Row, 26))
            ElseIf gintHinbanSw = 1 Then
                buf = CStr(frmMain.flexOther(frmMain.flexOther.Row, 9))
            End If

            If Trim(buf) <> "" Then
                ' Quotes are doubled so the part number can sit inside the SQL literal.
                gcmdMst.CommandText = "select * from tbl_Hood WHERE Hinban_H='" & Replace(buf, "'", "''") & "' ORDER BY Hinban_H"
                gdbRDMst = gcmdMst.ExecuteReader
                ' When no hood row matches, the material, shape, use and accessory controls are
                ' left untouched.
                If gdbRDMst.HasRows = False Then

                Else

                    Do While gdbRDMst.Read
                        inti = CIntSafty(CStr(gdbRDMst.Item("Zaisitu").ToString))
                        eNPType = CIntSafty(CStr(gdbRDMst.Item("Zaisitu").ToString))
                        ' lstZaiCode holds the codes parallel to cboZaisitu's items. The search
                        ' starts at index 1, so index 0 is never chosen, and a code with no match
                        ' leaves the combo as it is. For example, Zaisitu 3 found at list index 2
                        ' selects cboZaisitu item 2.
                        For inti = 1 To lstZaiCode.Items.Count - 1
                            If eNPType = CIntSafty(lstZaiCode.Items.Item(inti)) Then
                                cboZaisitu.SelectedIndex = inti
                                Exit For
                            End If
                        Next
                        '付属品 負圧換気口
                        If CIntSafty(CStr(gdbRDMst.Item("Fuzoku_FD").ToString)) = 1 Or CIntSafty(CStr(gdbRDMst.Item("Fuzoku_FD").ToString)) = 2 Then
                            ' Fuzoku_FD of 1 or 2 sets optFD_1 and any other value sets optFD_0,
                            ' replacing the FD default chosen from HoodCtrl above.
                            optFD_1.Checked = True
                        Else
                            optFD_0.Checked = True
                        End If

                        eNPType = CIntSafty(CStr(gdbRDMst.Item("Keijyou").ToString))
                        ' The shape code is matched against lstShapeCode the same way, starting
                        ' from index 1.
                        For inti = 1 To lstShapeCode.Items.Count - 1
                            If eNPType = CIntSafty(lstShapeCode.Items.Item(inti)) Then
                                cboShape.SelectedIndex = inti
                                Exit For
                            End If
                        Next
                        ' With HoodCtrlFlg 1, the use code and the Garari and Ami options are not
                        ' read, so those controls keep their earlier state.
                        If HoodCtrlFlg = 1 Then
                        Else
                            eNPType = CIntSafty(CStr(gdbRDMst.Item("Youto").ToString))
                            For inti = 1 To lstUseCode.Items.Count - 1
                                If eNPType = CIntSafty(lstUseCode.Items.Item(inti)) Then
                                    cboUse.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        End If
                        If HoodCtrlFlg = 1 Then
                        Else
                            ' Garari counts as on only for value 1, while Musiami counts as on for
                            ' 1 or 2.
                            inti = CIntSafty(CStr(gdbRDMst.Item("Fuzoku_Garari").ToString))
                            If inti = 1 Then
                                optGarari_1.Checked = True
                            Else
                                optGarari_0.Checked = True
                            End If
                            '付属品 網
                            inti = CIntSafty(CStr(gdbRDMst.Item("Fuzoku_Musiami").ToString))
                            If inti = 1 Or inti = 2 Then
                                optAmi_1.Checked = True
                            Else
                                optAmi_0.Checked = True
                            End If
                        End If

                        ' Only the first hood row is used.
                        Exit Do

                    Loop

                End If

                ' The reader must be closed before gcmdMst runs the next query.
                gdbRDMst.Close()

            End If

            '色
            cboLH.Text = "(未指定)"
            ' Colour comes from flexSelect column 12: values 0, 1 and 2 map to fixed names. Any
            ' other value, and every flexOther row, gives "(未指定)".
            If gintHinbanSw = 0 Then
                Select Case CIntSafty(CStr(frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 12)))
                    Case 0
                        cboColor.Text = "ﾎﾜｲﾄ系"
                    Case 1
                        cboColor.Text = "ﾍﾞｰｼﾞｭ系"
                    Case 2
                        cboColor.Text = "黒"
                    Case Else
                        cboColor.Text = "(未指定)"
                End Select
            Else
                cboColor.Text = "(未指定)"
            End If

            '必要換気量
            If gintHinbanSw = 0 Then
                lblNeedQ.Text = CStr(frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 14))
                lblNeed.Text = frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 14)

                ' When column 0 is "個別", only the row's own need is shown. Other values show the
                ' area totals from Area_Data together with the difference and its verdict.
                Select Case frmMain.flexSelect(frmMain.flexSelect.Row, 0)
                    Case "個別"
                        lblNeed.Text = frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 14)
                        lblNQ0.Text = "必要換気風量①："
                        lblNQ1.Visible = False
                        lblNeed2.Visible = False
                        lblNT1.Visible = False
                        lblNQ2.Visible = False
                        lblNeed3.Visible = False
                        lblNT2.Visible = False
                        lblHantei.Visible = False
                    Case Else
                        ' The area number is 1-based, hence the -1 when indexing Area_Data.
                        mintGridCurrentRowidx = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_AreaNo))
                        lblNQ0.Text = "全体の必要換気風量①："
                        lblNeed.Text = Format(Area_Data(mintGridCurrentRowidx - 1).NeedQ, "0.00")
                        lblNeed.Text = AnsiRightB("       " & lblNeed.Text, 7)
                        lblNQ1.Visible = True
                        lblNeed2.Text = Format(Area_Data(mintGridCurrentRowidx - 1).EffectQ, "0.00")
                        lblNeed2.Text = AnsiRightB("       " & lblNeed2.Text, 7)
                        lblNT1.Visible = True
                        lblNQ2.Visible = True
                        Dim sngNeedQ As Single
                        Dim sngEffectQ As Single
                        Dim sngDiffQ As Single

                        ' The difference is computed from the formatted label texts, so both sides
                        ' are already rounded to two decimals. For example, NeedQ 45.5 and EffectQ
                        ' 50 give -4.5, shown as 4.50 with "余剰" in blue. Equal values give 0.00
                        ' with "不足" in red, because only a negative difference counts as surplus.
                        sngNeedQ = CSngSafty(lblNeed.Text())
                        sngEffectQ = CSngSafty(lblNeed2.Text())
                        sngDiffQ = sngNeedQ - sngEffectQ
                        If sngDiffQ < 0 Then
                            sngDiffQ = sngDiffQ * -1
                            lblHantei.Text = "余剰"
                            lblHantei.ForeColor = System.Drawing.Color.Blue
                        Else
                            lblHantei.Text = "不足"
                            lblHantei.ForeColor = System.Drawing.Color.Red
                        End If

                        lblNeed3.Text = Format(sngDiffQ, "0.00")
                        lblNeed3.Text = AnsiRightB("       " & lblNeed3.Text, 7)
                        lblNT2.Visible = True
                        lblHantei.Visible = True

                End Select

                'ダミー作成
                flexHinbanDummy.Rows.Count = frmMain.flexSelect.Rows.Count
                ' The dummy grid takes the same shape as the source grid, so every column index
                ' copied below exists.
                flexHinbanDummy.Cols.Count = frmMain.flexSelect.Cols.Count

            Else
                ' flexOther rows have no required-airflow figures, so the whole need block is
                ' hidden.
                lblNQ0.Visible = False
                lblNeedQ.Visible = False
                lblNeed.Visible = False
                lblNT0.Visible = False
                lblNQ1.Visible = False
                lblNeed2.Visible = False
                lblNT1.Visible = False
                lblNQ2.Visible = False
                lblNeed3.Visible = False
                lblNT2.Visible = False
                lblHantei.Visible = False
                'ダミー作成
                flexHinbanDummy.Rows.Count = frmMain.flexOther.Rows.Count
                flexHinbanDummy.Cols.Count = frmMain.flexOther.Cols.Count

            End If

            'ダミーグリッドへセット
            If gintHinbanSw = 0 Then

                ' Rows 0 and 1 of flexHinbanDummy both receive the selected row; the labels below
                ' read row 1.
                For inti = 0 To frmMain.flexSelect.Cols.Count - 1
                    flexHinbanDummy.SetData(0, inti, frmMain.flexSelect.GetData(frmMain.flexSelect.Row, inti))
                    flexHinbanDummy.SetData(1, inti, frmMain.flexSelect.GetData(frmMain.flexSelect.Row, inti))
                Next
            Else
                If gintHinbanSw = 1 Then
                    ' The need label is set to zero for flexOther rows.
                    lblNeedQ.Text = 0
                    For inti = 0 To frmMain.flexOther.Cols.Count - 1
                        flexHinbanDummy.SetData(0, inti, frmMain.flexOther.GetData(frmMain.flexOther.Row, inti))
                        flexHinbanDummy.SetData(1, inti, frmMain.flexOther.GetData(frmMain.flexOther.Row, inti))
                    Next
                End If
            End If

            ' Captured before cboKikiSyu is reselected below, so it holds the text shown when
            ' activation began.
            mstrKikiType = cboKikiSyu.Text

            If gintHinbanSw = 0 Then
                lblHinban(0).Text = CStr(flexHinbanDummy(1, 23))
                lblHinban(1).Text = CStr(flexHinbanDummy(1, 26))
                lblHinban(2).Text = CStr(flexHinbanDummy(1, 30))
                lblQOut.Text = CStr(flexHinbanDummy(1, 16))
                lblQ.Text = CStr(flexHinbanDummy(1, 17))
                lblQIn.Text = CStr(flexHinbanDummy(1, 18))
                lblDaisu.Text = CStr(flexHinbanDummy(1, 24))
                ' DuctSw 1 or 101 marks a row that already has duct data. In that case the duct
                ' label and delete button appear, columns 50 and 51 fill the notch labels, and the
                ' airflow labels turn blue.
                If CLngSafty(flexHinbanDummy(1, SelectTextMatrixIndex.gcintSelectIdx_DuctSw)) = 1 Or CLngSafty(flexHinbanDummy(1, SelectTextMatrixIndex.gcintSelectIdx_DuctSw)) = 101 Then
                    lblDuct.Visible = True
                    cmdDuctDel.Visible = True
                    lblDuctSelectNotch.Text = CStr(flexHinbanDummy(1, 50))
                    lblDuctNotchType.Text = CStr(flexHinbanDummy(1, 51))
                    lblQOut.ForeColor = System.Drawing.Color.Blue
                    lblQ.ForeColor = System.Drawing.Color.Blue
                    lblQIn.ForeColor = System.Drawing.Color.Blue
                Else
                    lblDuct.Visible = False
                    cmdDuctDel.Visible = False
                End If

                chkWire.Visible = False
            Else
                If gintHinbanSw = 1 Then
                    ' flexOther uses columns 6, 9 and 13 for the parts and 7 for the count. It has
                    ' no airflow figures, and columns 30 to 32 fill the PN, colour and louver
                    ' labels directly.
                    lblHinban(0).Text = CStr(flexHinbanDummy(1, 6))
                    lblHinban(1).Text = CStr(flexHinbanDummy(1, 9))
                    lblHinban(2).Text = CStr(flexHinbanDummy(1, 13))
                    lblQOut.Text = ""
                    lblQ.Text = ""
                    lblQIn.Text = ""
                    lblDaisu.Text = CStr(flexHinbanDummy(1, 7))
                    lblHinbanPN.Text = CStr(flexHinbanDummy(1, 30))
                    lblCRName.Text = CStr(flexHinbanDummy(1, 31))
                    lblLVMainPN.Text = CStr(flexHinbanDummy(1, 32))
                    lblDuct.Visible = False
                    cmdDuctCalc.Visible = False
                    cmdDuctDel.Visible = False
                    chkWire.Visible = False
                End If
            End If

            'Ｑの補正
            If IsQhi_Ten(tmpKikiFlg_N) = 1 Then
                ' tmpKikiFlg_N here is still the value derived from the first part number, or 0
                ' when that cell was empty.
                Dim intDuctSw As Integer
                intDuctSw = 0
                If gintHinbanSw = 0 Then
                    intDuctSw = CLngSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_DuctSw))
                End If
                If gintHinbanSw = 1 Then
                    intDuctSw = CLngSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_DuctSw))
                End If
                ' A DuctSw below 10 is replaced by 10001000 before being stored in cmdQhiBu.Tag;
                ' larger values are stored unchanged.
                If intDuctSw < 10 Then
                    intDuctSw = 10001000
                End If
                cmdQhiBu.Tag = intDuctSw
            End If


            ' The text boxes start as copies of the labels; txtHinban_0 is replaced by the MainPN
            ' when one is found.
            txtHinban_0.Text = lblHinban(0).Text
            txtHinban_1.Text = lblHinban(1).Text
            ' A non-empty first part means an existing selection, so its flags and master data are
            ' loaded. Otherwise the Else branch picks a default cboKikiSyu entry from the room
            ' type.
            If Trim(txtHinban_0.Text) <> "" Then
                If gintHinbanSw = 0 Then
                    TmpKikiFlg = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg))
                    tmpKikiFlg_N = CLngSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg_N))
                Else
                    If gintHinbanSw = 1 Then
                        TmpKikiFlg = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_KikiFlg))
                        tmpKikiFlg_N = CLngSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_KikiFlg_N))
                    End If
                End If


                Dim strPN As String
                Dim strHinbanTmp(-1) As String
                Dim PNHinban As String
                Dim CRMainPN As String
                PNHinban = lblHinban(0).Text
                strPN = ""
                CRMainPN = ""
                buf = ""

                ' PNを取り出し、KIP４系は空
                gcmdMst.CommandText = "select * from MstHin0New WHERE Hinban='" & Replace(PNHinban, "'", "''") & "' ORDER BY Hinban"
                ' Only MainPN of the first MstHin0New row is used. strPN stays empty when no row
                ' is found, and then the whole master block is skipped.
                gdbRDMst = gcmdMst.ExecuteReader
                If gdbRDMst.HasRows = False Then
                Else
                    Do While gdbRDMst.Read
                        strPN = CStr(gdbRDMst.Item("MainPN").ToString)
                        Exit Do
                    Loop
                End If
                gdbRDMst.Close()
                If strPN <> "" Then

                    lblHinbanPN.Text = strPN
                    txtHinban_0.Text = lblHinbanPN.Text
                    ' MstHinS0New supplies the colour, louver and hood types, plus the KikiFlg_N
                    ' that replaces the grid value.
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN='" & Replace(strPN, "'", "''") & "' ORDER BY MainPN"
                    gdbRDMst = gcmdMst.ExecuteReader
                    If gdbRDMst.HasRows = False Then
                    Else
                        Do While gdbRDMst.Read
                            lblCRType.Text = CStr(gdbRDMst.Item("CRType").ToString)
                            lblCRName.Text = ""
                            If CStr(gdbRDMst.Item("CRType").ToString) <> "" Then

                                ' The colour or louver key is the part number with its first
                                ' strPN.Length characters removed. For example, part "AB12CD" with
                                ' MainPN "AB12" gives "CD".
                                If PNHinban.IndexOf(strPN) > -1 Then
                                    lblCRName.Text = PNHinban.Substring(strPN.Length, PNHinban.Length - strPN.Length)
                                End If

                            End If
                            lblLVMainPN.Text = ""
                            If CStr(gdbRDMst.Item("LVType").ToString) <> "" Then

                                If PNHinban.IndexOf(strPN) > -1 Then
                                    lblLVMainPN.Text = PNHinban.Substring(strPN.Length, PNHinban.Length - strPN.Length)
                                End If

                            End If
                            ' cmdColor and cmdLouver appear only when the record has a CRType or
                            ' an LVType.
                            If CStr(gdbRDMst.Item("CRType").ToString) <> "" Then
                                cmdColor.Visible = True
                            Else
                                cmdColor.Visible = False
                            End If
                            lblCRType.Text = CStr(gdbRDMst.Item("CRType").ToString)

                            If CStr(gdbRDMst.Item("LVType").ToString) <> "" Then
                                cmdLouver.Visible = True
                            Else
                                cmdLouver.Visible = False
                            End If
                            ' HDType is kept in lblHinban(1).Tag; it later enables cmdHontai(1)
                            ' even when the second part label is empty.
                            lblHinban(1).Tag = CStr(gdbRDMst.Item("HDType").ToString)
                            ' KikiFlg_N, and the type derived from it, now follow the master
                            ' record rather than the grid columns read above.
                            tmpKikiFlg_N = CStr(gdbRDMst.Item("KikiFlg_N").ToString)
                            TmpKikiFlg = GetKikiType(tmpKikiFlg_N)

                            Exit Do
                        Loop
                    End If
                    gdbRDMst.Close()

                    ' When IsSizen_Ten returns 1 for the MainPN's code, the louver key is taken
                    ' from the grid instead of the derived suffix: flexSelect column 54 or
                    ' flexOther column 32. The louver display is then refreshed.
                    If IsSizen_Ten(GetKikiFlg_N(strPN)) = 1 Then
                        If gintHinbanSw = 0 Then
                            lblLVMainPN.Text = frmMain.flexSelect(frmMain.flexSelect.Row, 54)
                        Else
                            If gintHinbanSw = 1 Then
                                lblLVMainPN.Text = frmMain.flexOther(frmMain.flexOther.Row, 32)
                            End If
                        End If
                        SetLouverDisp()
                    End If

                    ' lstKikiType is parallel to cboKikiSyu, and the first item equal to
                    ' TmpKikiFlg is selected. This choice is provisional: a NodeName found below
                    ' replaces it.
                    For inti = 0 To lstKikiType.Items.Count - 1
                        If lstKikiType.Items.Item(inti) = TmpKikiFlg Then
                            cboKikiSyu.SelectedIndex = inti
                            Exit For
                        End If
                    Next


                    Dim strKikiSyu As String = ""
                    Dim KB As Short = 0
                    Dim KM As Short = 0
                    Dim KikiFlg_No As Short = 0
                    Dim Node As Short = 0

                    ' KikiFlg_N is split into its ten-thousands, its hundreds and its last two
                    ' digits. For example, 12345 gives KB 1, KM 23 (from 23.45) and KikiFlg_No 45.
                    KB = CShort(tmpKikiFlg_N / 10000)
                    KM = CShort((tmpKikiFlg_N - (KB * 10000)) / 100)
                    KikiFlg_No = tmpKikiFlg_N - (KB * 10000) - (KM * 100)
                    ' Node 1 is used for flexSelect rows and Node 2 for flexOther rows.
                    If gintHinbanSw = 0 Then
                        Node = 1
                    Else
                        Node = 2
                    End If
                    ' Plan group 1 reads the PES database and other groups read the SP database.
                    ' The shared command keeps this connection after the handler finishes.
                    If L_W.PlanGroupNo = 1 Then
                        gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
                    Else
                        gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
                    End If

                    gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND Node=" & Node & " AND KikiFlg_N='" & tmpKikiFlg_N & "'"
                    gcmdMstHinAuto.CommandText = gcmdMstHinAuto.CommandText & " Order by Node,RecNo"
                    gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
                    Do While gdbRDMstHinAuto.Read

                        If IsDBNull(gdbRDMstHinAuto!NodeName) = True Then
                            strKikiSyu = ""
                        Else
                            strKikiSyu = gdbRDMstHinAuto!NodeName
                        End If
                        ' If a row is found, the selection is cleared and then set to the item
                        ' whose text equals NodeName. A blank or unmatched NodeName leaves nothing
                        ' selected. With no row at all, the lstKikiType choice above stands.
                        cboKikiSyu.SelectedIndex = -1
                        If strKikiSyu <> "" Then
                            For inti = 0 To cboKikiSyu.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = strKikiSyu Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next inti
                        End If


                        Exit Do
                    Loop
                    gdbRDMstHinAuto.Close()

                    buf = ""

                    ' The colour name is looked up only when a colour key was derived; otherwise
                    ' lblColor is cleared.
                    If lblCRName.Text <> "" Then
                        CRMainPN = lblCRName.Text

                        gcmdMst.CommandText = "select * from MstHinS7 WHERE CRType='" & Replace(lblCRType.Text, "'", "''") & "' AND CRMainPN='" & Replace(lblCRName.Text, "'", "''") & "' Order by CRType"
                        gdbRDMst = gcmdMst.ExecuteReader
                        Do While gdbRDMst.Read
                            If IsDBNull(gdbRDMst!CRName) = True Then
                            Else
                                buf = gdbRDMst.Item("CRName").ToString
                            End If
                            Exit Do
                        Loop
                        gdbRDMst.Close()

                    End If

                    lblColor.Text = buf


                    ' Each cmdHontai button is enabled only when its part label has text.
                    For inti = 0 To 2
                        cmdHontai(inti).Enabled = False
                    Next
                    For inti = 0 To 2
                        If Trim(lblHinban(inti).Text) <> "" Then
                            cmdHontai(inti).Enabled = True
                        End If
                    Next
                    If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                        cmdHontai(1).Enabled = True
                    End If
                    ' cmdDuctSyu follows IsSizen_Ten here; for flexOther rows it can be shown
                    ' again below from the selected type.
                    If IsSizen_Ten(tmpKikiFlg_N) = 1 Then
                        cmdDuctSyu.Visible = True
                    Else
                        cmdDuctSyu.Visible = False
                    End If

                    '検索情報

                    Dim strKikiShapeNo As String
                    ' cmdDuctExten is shown for shape "S3", and for "K3" or "K4" only on flexOther
                    ' rows. Its Tag becomes 1 when the row's DuctSw is 2, and stays 0 otherwise.
                    strKikiShapeNo = GetKikiShapeNo(tmpKikiFlg_N)

                    cmdDuctExten.Visible = False
                    Select Case strKikiShapeNo
                        Case "S3"
                            cmdDuctExten.Visible = True
                        Case "K3", "K4"
                            If gintHinbanSw = 1 Then
                                cmdDuctExten.Visible = True
                            End If
                    End Select
                    cmdDuctExten.Tag = 0
                    If cmdDuctExten.Visible = True Then
                        '延長ができるやつなら条件表示へ
                        If gintHinbanSw = 0 Then
                            If CLngSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_DuctSw)) = 2 Then
                                cmdDuctExten.Tag = 1
                            End If
                        Else
                            If CLngSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_DuctSw)) = 2 Then
                                cmdDuctExten.Tag = 1
                            End If

                        End If
                    End If


                End If

                ' Errors while reading the room cells or setting the combo text are ignored.
                On Error Resume Next

                If gintHinbanSw = 0 Then
                    lblRoomName.Text = CStr(frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 2))
                    cboRoomType.Text = CStr(frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 3))
                Else
                    lblRoomName.Text = CStr(frmMain.flexOther.GetData(frmMain.flexOther.Row, 1))
                    cboRoomType.Text = CStr(frmMain.flexOther.GetData(frmMain.flexOther.Row, 2))
                End If
                On Error GoTo 0

            Else

                Dim strRoomType As String
                ' With no part yet, the room type in flexSelect column 3 picks the default
                ' cboKikiSyu entry. The loops are bounded by lstKikiType but index cboKikiSyu, so
                ' both lists must have the same count.
                If gintHinbanSw = 0 Then
                    strRoomType = CStr(frmMain.flexSelect(frmMain.flexSelect.Row, 3))
                    Select Case strRoomType
                        ' These room types select the lstKikiType entry equal to CurrentLink, so
                        ' the plan-specific 21 or 22 applies here.
                        Case "個室", "通気なし", "個別"
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If lstKikiType.Items.Item(inti) = CurrentLink Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        Case "居室(給気)"
                            ' A "居室(給気)" row uses CurrentLink only when column 0 is "個別";
                            ' otherwise "自然給気口" is chosen.
                            If frmMain.flexSelect(frmMain.flexSelect.Row, 0) = "個別" Then
                                cboKikiSyu.SelectedIndex = -1

                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If lstKikiType.Items.Item(inti) = CurrentLink Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            Else
                                cboKikiSyu.SelectedIndex = -1
                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "自然給気口" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            End If
                        Case "共用室", "通気あり"
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = "給気パイプファン" Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        Case "トイレ", "洗面所", "階段ホール"
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = "排気パイプファン" Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        Case "トイレ(排気)", "洗面所(排気)", "廊下(排気)"
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = "排気パイプファン" Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        Case "浴室", "浴室(排気)"
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = "バス乾" Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        Case "台所", "レンジ(排気)"
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = "レンジフード" Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        Case "その他", "その他(排気)"
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = "排気パイプファン" Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                        ' This room type closes the form at once, so Me.Tag stays "Initialize" and
                        ' none of the later setup runs.
                        Case "機器設定なし"
                            Call Me.Close()
                            Exit Sub
                        ' Unknown room types select "(未指定)" on flexSelect rows.
                        Case Else
                            cboKikiSyu.SelectedIndex = -1
                            For inti = 0 To lstKikiType.Items.Count - 1
                                If cboKikiSyu.Items.Item(inti) = "(未指定)" Then
                                    cboKikiSyu.SelectedIndex = inti
                                    Exit For
                                End If
                            Next
                    End Select

                    On Error Resume Next
                    lblRoomName.Text = CStr(frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 2))
                    cboRoomType.Text = CStr(frmMain.flexSelect.GetData(frmMain.flexSelect.Row, 3))
                    On Error GoTo 0

                Else
                    If gintHinbanSw = 1 Then

                        ' For flexOther rows, the room cells come from columns 1 and 2, and errors
                        ' anywhere in the mapping are ignored.
                        On Error Resume Next
                        lblRoomName.Text = CStr(frmMain.flexOther.GetData(frmMain.flexOther.Row, 1))
                        cboRoomType.Text = CStr(frmMain.flexOther.GetData(frmMain.flexOther.Row, 2))
                        strRoomType = CStr(frmMain.flexOther.GetData(frmMain.flexOther.Row, 2))

                        Select Case strRoomType
                            Case "トイレ", "洗面所", "階段ホール"
                                cboKikiSyu.SelectedIndex = -1
                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "排気パイプファン" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            Case "トイレ(排気)", "洗面所(排気)", "廊下(排気)"
                                cboKikiSyu.SelectedIndex = -1
                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "排気パイプファン" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            Case "浴室", "浴室(排気)"
                                cboKikiSyu.SelectedIndex = -1
                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "バス乾" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            Case "台所", "レンジ(排気)"
                                cboKikiSyu.SelectedIndex = -1
                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "レンジフード" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            Case "その他", "その他(排気)"
                                cboKikiSyu.SelectedIndex = -1
                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "排気パイプファン" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            Case "居室(給気)"
                                cboKikiSyu.SelectedIndex = -1

                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "自然給気口" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                            ' On flexOther rows, an unknown room type falls back to "排気パイプファン"
                            ' rather than "(未指定)". There is no CurrentLink case and no close case
                            ' here.
                            Case Else
                                cboKikiSyu.SelectedIndex = -1
                                For inti = 0 To lstKikiType.Items.Count - 1
                                    If cboKikiSyu.Items.Item(inti) = "排気パイプファン" Then
                                        cboKikiSyu.SelectedIndex = inti
                                        Exit For
                                    End If
                                Next
                        End Select
                        On Error GoTo 0

                    End If
                End If

            End If

            ' For flexOther rows, the type of the selected entry can show cmdDuctSyu; type 13 also
            ' needs IsKityou_Ten on the parallel lstKikiFlg_N value. Nothing in this block hides
            ' the button.
            If gintHinbanSw = 1 Then
                Dim KikiFlg_No As Short
                Dim intKikiFlg As Integer
                If cboKikiSyu.SelectedIndex <> -1 Then

                    intKikiFlg = CLngSafty(lstKikiFlg_N.Items.Item(cboKikiSyu.SelectedIndex))

                    KikiFlg_No = CIntSafty(lstKikiType.Items.Item(cboKikiSyu.SelectedIndex))
                    Select Case KikiFlg_No
                        Case 5, 51
                            cmdDuctSyu.Visible = True
                        Case 6, 62, 63
                            cmdDuctSyu.Visible = True
                        Case 8, 81
                            cmdDuctSyu.Visible = True
                        Case 10
                            cmdDuctSyu.Visible = True
                        Case 13
                            If IsKityou_Ten(intKikiFlg) = 1 Then
                                cmdDuctSyu.Visible = True
                            End If
                        Case Else
                    End Select
                End If
            End If

            '共通項目
            If CIntSafty(lblDaisu.Text) = 0 Then
                ' A zero count stores zero per-unit airflow in each Tag and shows 1 unit.
                lblQOut.Tag = 0
                lblQ.Tag = 0
                lblQIn.Tag = 0
                lblDaisu.Text = "1"
            Else
                ' Otherwise each Tag holds the airflow per unit. For example, lblQOut 120 with 3
                ' units stores 40.
                lblQOut.Tag = CSngSafty(lblQOut.Text) / CIntSafty(lblDaisu.Text)
                lblQ.Tag = CSngSafty(lblQ.Text) / CIntSafty(lblDaisu.Text)
                lblQIn.Tag = CSngSafty(lblQIn.Text) / CIntSafty(lblDaisu.Text)
            End If

            If CIntSafty(lblDaisu.Text) = 0 Then
                NumDai.Value = 1
            Else
                NumDai.Value = CIntSafty(lblDaisu.Text)
            End If

            'labels set & load picture

            For inti = 0 To 2
                strHinbanPic(inti) = SetPicFile(lblHinban(inti).Text)
            Next

            For inti = 0 To 2
                On Error Resume Next
                ' An empty path from SetPicFile clears the picture; otherwise the file is loaded.
                ' A failing load is ignored for that box only.
                If strHinbanPic(inti) = "" Then
                    leadHinban(inti).Bitmap = 0
                Else
                    leadHinban(inti).Load(strHinbanPic(inti), 24, 1, 1)
                End If
                On Error GoTo 0
            Next

            buf = ""

            buf = Trim(lblHinban(0).Text)

            ' mintKikiFlg keeps the type for the form's other members; it is 0 when no part was
            ' set.
            mintKikiFlg = TmpKikiFlg

            ' Louver button visibility is decided again from lblLVMainPN, overriding the
            ' LVType-based setting above.
            If lblLVMainPN.Text <> "" Then
                cmdLouver.Visible = True
            Else
                cmdLouver.Visible = False
            End If
            ' tmpKikiFlg_N may differ from its value at the earlier cmdQhiBu.Tag step, since the
            ' master record can replace it.
            If IsQhi_Ten(tmpKikiFlg_N) = 1 Then
                cmdQhiBu.Visible = True
            Else
                cmdQhiBu.Visible = False
            End If


            Dim DuctCheck As Short
            Dim iGrille As Short
            Dim iNotch As Short
            Dim iNotchType As Short

            ' DuctCheck values: 0 hides the duct controls, and 1 shows cmdDuctCalc. 2 shows it
            ' only in eco mode for customers other than 1. 3 marks a body with grilles and also
            ' shows it.
            DuctCheck = 0

            Select Case TmpKikiFlg
                Case 1
                Case 4
                    DuctCheck = 2
                Case 5, 51
                    DuctCheck = 1
                Case 6, 62, 63
                    DuctCheck = 1
                Case 8, 81
                    DuctCheck = 1
                Case 9, 91
                Case 10
                    DuctCheck = 1
                Case 11
                Case 12
                Case 13
                    If IsKityou_Ten(tmpKikiFlg_N) = 1 Then
                        DuctCheck = 1
                    End If

                Case 26
                    DuctCheck = 1

                Case 41
                    DuctCheck = 1

            End Select

            ' flexOther rows never get the duct calculation; on flexSelect rows, a "レンジフード"
            ' selection forces it on.
            If gintHinbanSw = 1 Then
                DuctCheck = 0
            End If
            If gintHinbanSw = 0 Then
                If cboKikiSyu.SelectedIndex <> -1 Then
                    If cboKikiSyu.Items.Item(cboKikiSyu.SelectedIndex) = "レンジフード" Then
                        DuctCheck = 1
                    End If
                End If
            End If

            Dim Noti As String
            Noti = Trim(lblHinbanPN.Text)

            ' tbl_Hontai is read by the MainPN label. A grille count above 0 upgrades DuctCheck to
            ' 3 and rereads the row for its grille size data.
            If DuctCheck = 1 Then
                iGrille = 0
                gcmdMst.CommandText = "select * from tbl_Hontai WHERE MainPN='" & Replace(Noti, "'", "''") & "' Order by MainPN"
                gdbRDMst = gcmdMst.ExecuteReader
                Do While gdbRDMst.Read
                    iGrille = CShort(gdbRDMst.Item("grille"))
                    iNotch = CShort(gdbRDMst.Item("notch"))
                    iNotchType = CShort(gdbRDMst.Item("notchtype"))
                    Exit Do
                Loop
                gdbRDMst.Close()
                If iGrille > 0 Then
                    DuctCheck = 3

                    gcmdMst.CommandText = "select * from tbl_Hontai WHERE MainPN='" & Replace(Noti, "'", "''") & "' Order by MainPN"
                    gdbRDMst = gcmdMst.ExecuteReader
                    If gdbRDMst.HasRows = False Then
                    Else
                        Do While gdbRDMst.Read
                            ' RA_Max and RA1_SizeP are used first; when RA1_SizeP is null or 0,
                            ' SA_Max and SA1_SizeP are used instead. Null fields keep the previous
                            ' values, and the form-level mintRASizeP stays 0 when both sizes are
                            ' missing.
                            If IsDBNull(gdbRDMst!RA_Max) = True Then
                            Else
                                iGrille = CShort(gdbRDMst!RA_Max)
                            End If

                            If IsDBNull(gdbRDMst!RA1_SizeP) = True Then
                                mintRASizeP = 0
                            Else
                                mintRASizeP = CShort(gdbRDMst!RA1_SizeP)
                            End If

                            If mintRASizeP = 0 Then
                                If IsDBNull(gdbRDMst!SA_Max) = True Then
                                Else
                                    iGrille = CShort(gdbRDMst!SA_Max)
                                End If

                                If IsDBNull(gdbRDMst!SA1_SizeP) = True Then
                                Else
                                    mintRASizeP = CShort(gdbRDMst!SA1_SizeP)
                                End If

                            End If

                            Exit Do
                        Loop
                    End If
                    gdbRDMst.Close()

                End If

            End If

            If DuctCheck = 0 Then
                cmdDuctCalc.Visible = False
                lblDuct.Visible = False

            Else

                ' For DuctCheck 2, the button appears only when eco mode is 1 and the customer is
                ' not 1. In the other cases both the button and the label are hidden.
                If DuctCheck = 2 Then
                    If gIni.intEcoMode = 1 Then
                        If gIni.intCustomer = 1 Then
                            cmdDuctCalc.Visible = False
                            lblDuct.Visible = False

                        Else
                            cmdDuctCalc.Visible = True

                        End If
                    Else
                        cmdDuctCalc.Visible = False
                        lblDuct.Visible = False
                    End If

                Else
                    cmdDuctCalc.Visible = True
                End If


            End If

            ' With no part selected, focus goes to the search button.
            If Trim(lblHinban(0).Text) = "" Then
                cmdSentei.Focus() ' 機器検索ボタン(cmdSentei)
            End If

            If Trim(txtHinban_0.Text) <> "" Then

                Dim mintCutCode As Short

                ' For an existing part, a DaisuB2 value of 0 checks chkSw and any other value
                ' clears it.
                If gintHinbanSw = 0 Then
                    mintCutCode = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_DaisuB2))
                Else
                    If gintHinbanSw = 1 Then
                        mintCutCode = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_DaisuB2))
                    End If
                End If
                If mintCutCode = 0 Then
                    chkSw.Checked = True
                Else
                    chkSw.Checked = False
                End If
            Else
                ' Without a part, chkSw follows KikiBaseFlgNew(0).SWFlg, but the mapping differs
                ' by grid. flexOther checks it for 1 or 2, while flexSelect checks it for 1 or 3.
                ' Other values leave it unchanged.
                If gintHinbanSw = 1 Then
                    Select Case KikiBaseFlgNew(0).SWFlg
                        Case 1, 2 '１箇所集中
                            chkSw.Checked = True
                        Case 0, 3 '分散
                            chkSw.Checked = False
                    End Select
                Else

                    Select Case KikiBaseFlgNew(0).SWFlg
                        Case 1, 3 '１箇所集中
                            chkSw.Checked = True
                        Case 0, 2 '分散
                            chkSw.Checked = False
                    End Select

                End If
            End If

            'roomtype
            cboRoomType.Enabled = False

            ' GetItiran_Rev runs only for a selected part whose duct label is hidden; NumDai is
            ' then set again from lblDaisu.
            If Trim(lblHinban(0).Text) <> "" Then
                If lblDuct.Visible = False Then
                    Call GetItiran_Rev()

                    If CIntSafty(lblDaisu.Text) = 0 Then
                        NumDai.Value = 1
                    Else
                        NumDai.Value = CIntSafty(lblDaisu.Text)
                    End If
                End If
            End If

            If Trim(lblHinban(1).Text) <> "" Then
                ' A getVBFlg result of 3 selects the last cboFYVB item. Other values are used
                ' directly as the index, overriding the defaults set earlier.
                intQhiFlg = getVBFlg(Trim(lblHinban(1).Text))
                If intQhiFlg = 3 Then
                    cboFYVB.SelectedIndex = cboFYVB.Items.Count - 1
                Else
                    cboFYVB.SelectedIndex = intQhiFlg
                End If
            End If

            If Trim(txtHinban_0.Text) <> "" Then
                ' KikiSyu_Set runs with the current plan group. If that leaves cboKikiSyu
                ' unselected and the group is not 1, the PES list checkbox is ticked and the call
                ' is retried with group 1.
                KikiSyu_Set(L_W.PlanGroupNo, tmpKikiFlg_N)
            End If

            If Trim(txtHinban_0.Text) <> "" = True And cboKikiSyu.SelectedIndex = -1 Then
                If L_W.PlanGroupNo <> 1 Then
                    chkKikiListPes.Checked = True
                    KikiSyu_Set(1, tmpKikiFlg_N)
                End If
            End If

            ' Marks setup as done, so later activations skip it.
            Me.Tag = "START"
        End If
    End Sub
End Class
