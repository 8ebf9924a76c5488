' Sets up the controls of frmHinban before use. It first gathers the numbered designer controls
' into the leadHinban, cmdHontai, lblHinban and txtHinban arrays. Then, depending on gintHinbanSw
' and L_W.PlanGroupNo, it picks a master database connection and fills the equipment-type combo.
' It also fills four hidden lists whose items line up by index with that combo. Finally it gives
' fixed items, headers, widths, positions and visibility to the remaining combos, grids, image
' controls and check boxes.
Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Private Sub InitilizeControls()
        Dim intSw As Short
        Dim i As Short, s品名 As String
        Dim intKikiType As Short, intKikiFlg_N As Integer, strHoodCtrl As String, intHoodCtrl As Short
        Dim strSW_ONOFF As String, intSW_ONOFF As Short

        Me.leadHinban(0) = leadHinban_0
        Me.leadHinban(1) = leadHinban_1
        Me.leadHinban(2) = leadHinban_2

        Me.cmdHontai(0) = cmdHontai_0
        Me.cmdHontai(1) = cmdHontai_1
        Me.cmdHontai(2) = cmdHontai_2

        Me.lblHinban(0) = lblHinban_0
        Me.lblHinban(1) = lblHinban_1
        Me.lblHinban(2) = lblHinban_2

        Me.txtHinban(0) = txtHinban_0
        Me.txtHinban(1) = txtHinban_1

        ' Room types load only when gintHinbanSw is 0 or 1. The first loaded entry is selected,
        ' and "(未指定)" is appended after it as the last item.
        If gintHinbanSw = 0 Then
            SetCodeFigureforCombo("RoomType3", "Name", Me.cboRoomType)
            Me.cboRoomType.SelectedIndex = 0
            Me.cboRoomType.Items.Add("(未指定)")

        ElseIf gintHinbanSw = 1 Then
            SetCodeFigureforCombo("RoomType3", "Name", Me.cboRoomType)
            Me.cboRoomType.SelectedIndex = 0
            Me.cboRoomType.Items.Add("(未指定)")
        End If

        s品名 = ""
        intKikiType = 0
        intKikiFlg_N = 0
        strHoodCtrl = ""
        intHoodCtrl = 0
        strSW_ONOFF = ""
        intSW_ONOFF = 0
        ' The Node filter is 1 when gintHinbanSw is 0 and 2 for any other value.
        If gintHinbanSw = 0 Then
            intSw = 1
        Else
            intSw = 2
        End If
        ' cboKikiSyu, lstKikiType, lstKikiFlg_N, lstHoodCtrl and lstSW_ONOFF receive one item each
        ' per accepted row. Clearing them together keeps index n in every list describing the same
        ' equipment name.
        cboKikiSyu.Items.Clear()

        lstKikiType.Items.Clear()
        lstKikiFlg_N.Items.Clear()
        lstHoodCtrl.Items.Clear()
        lstSW_ONOFF.Items.Clear()

        '---------------------------------------------------------------------------------------
        'SP対応
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        '---------------------------------------------------------------------------------------
        If gIni.intEcoMode = 0 Then
            gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND Node=" & intSw & " AND mesc<>1 Order by Node,RecNo"
        Else
            If gIni.intCustomer = 1 And L_W.PlanGroupNo = 1 Then
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND Node=" & intSw & " AND mesc<>1 Order by Node,RecNo"
            Else
                gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & L_W.PlanGroupNo & " AND Node=" & intSw & " Order by Node,RecNo"
            End If
        End If

        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
        ' Rows come sorted by Node,RecNo, and a row is skipped when its non-null NodeName equals
        ' the previous row's name. Only consecutive repeats collapse: names A, A, B, A give A, B,
        ' A. Because s品名 starts as "", a first row named "" is also skipped. A null name is added
        ' as "" and is never skipped, because the first check requires a non-null name.
        Do Until Not gdbRDMstHinAuto.Read
            If Not IsDBNull(gdbRDMstHinAuto.Item("NodeName")) AndAlso gdbRDMstHinAuto.Item("NodeName") = s品名 Then GoTo NextRow
            If IsDBNull(gdbRDMstHinAuto.Item("NodeName")) Then
                s品名 = ""
            Else
                s品名 = gdbRDMstHinAuto.Item("NodeName")
            End If
            intKikiFlg_N = gdbRDMstHinAuto.Item("KikiFlg_N").ToString
            ' The type is derived from the KikiFlg_N value by GetKikiType rather than read from a
            ' column.
            intKikiType = GetKikiType(intKikiFlg_N)
            intHoodCtrl = gdbRDMstHinAuto.Item("HoodCtrl").ToString
            strSW_ONOFF = gdbRDMstHinAuto.Item("SW_ONOFF").ToString
            intSW_ONOFF = CIntSafty(strSW_ONOFF)

            cboKikiSyu.Items.Add(s品名)

            lstKikiType.Items.Add(intKikiType)
            lstKikiFlg_N.Items.Add(intKikiFlg_N)
            lstHoodCtrl.Items.Add(intHoodCtrl)
            lstSW_ONOFF.Items.Add(intSW_ONOFF)
NextRow:
            ' Set for skipped and added rows alike, so the next comparison is always against the
            ' row just read. ToString turns a null name into "".
            s品名 = gdbRDMstHinAuto.Item("NodeName").ToString
        Loop
        gdbRDMstHinAuto.Close()

        ' Each of these combos starts on its first item, and "(未指定)" is the last item wherever it
        ' appears.
        With Me.cboColor
            .Items.Add("ﾎﾜｲﾄ系")
            .Items.Add("ﾍﾞｰｼﾞｭ系")
            .Items.Add("黒")
            .Items.Add("(未指定)")
            .SelectedIndex = 0
        End With
        With Me.cboLH
            .Items.Add("強")
            .Items.Add("弱")
            .Items.Add("(未指定)")
            .SelectedIndex = 0
        End With
        With Me.cboSw
            .Items.Add("有")
            .Items.Add("無")
            .SelectedIndex = 0
        End With

        ' Two characters matches the 1～99 range shown in lblStatic_12 below.
        With Me.txtMax
            .MaxLength = 2
            .Text = "1"
        End With

        ' Headers are written only for columns 0 to 12. Columns 6 to 24 are zero width, so they
        ' can hold values without being seen. Visible widths are multiples of lblDummy.Width, so
        ' they scale with that label.
        With Me.flexHinban
            .Rows.Count = 2
            .Cols.Count = 25
            .Rows.Fixed = 1
            .Cols.Fixed = 0

            .SetData(0, 0, "ノッチ")
            .SetData(0, 1, "排気")
            .SetData(0, 2, "有効")
            .SetData(0, 3, "給気")
            .SetData(0, 4, "　品　　名 ")
            .SetData(0, 5, " 品  番")
            .SetData(0, 6, "個数")
            .SetData(0, 7, "   屋外ﾌｰﾄﾞ")
            .SetData(0, 8, " 品  番")
            .SetData(0, 9, "個数")
            .SetData(0, 10, "   スイッチ")
            .SetData(0, 11, " 品  番")
            .SetData(0, 12, "個数")

            .Cols(0).WidthDisplay = CInt(Me.lblDummy.Width * 3.5)   'ノッチ
            .Cols(1).WidthDisplay = Me.lblDummy.Width * 2   '排気
            .Cols(2).WidthDisplay = Me.lblDummy.Width * 2   '有効
            .Cols(3).WidthDisplay = Me.lblDummy.Width * 2   '給気
            .Cols(4).WidthDisplay = Me.lblDummy.Width * 10  '品名
            .Cols(5).WidthDisplay = Me.lblDummy.Width * 7   '品番
            .Cols(6).WidthDisplay = 0                       '個数
            .Cols(7).WidthDisplay = 0
            .Cols(8).WidthDisplay = 0
            .Cols(9).WidthDisplay = 0
            .Cols(10).WidthDisplay = 0
            .Cols(11).WidthDisplay = 0
            .Cols(12).WidthDisplay = 0
            .Cols(13).WidthDisplay = 0
            .Cols(14).WidthDisplay = 0
            .Cols(15).WidthDisplay = 0
            .Cols(16).WidthDisplay = 0
            .Cols(17).WidthDisplay = 0
            .Cols(18).WidthDisplay = 0
            .Cols(19).WidthDisplay = 0
            .Cols(20).WidthDisplay = 0
            .Cols(21).WidthDisplay = 0
            .Cols(22).WidthDisplay = 0
            .Cols(23).WidthDisplay = 0
            .Cols(24).WidthDisplay = 0

            ' Whole-row selection on row 1 across every column makes the first data row the
            ' highlighted one.
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .Row = 1
            .RowSel = 1
            .Col = 0
            .ColSel = .Cols.Count - 1
        End With

        ' The upper bound is 2, so only leadHinban(0) and leadHinban(1) receive this frame
        ' styling.
        For i = 0 To Me.leadHinban.GetUpperBound(0) - 1   'スイッチの設定
            With Me.leadHinban(i)
                .PaintSizeMode = 3                      'イメージの出力サイズモード
                .FrameThickness = 1                     'フレームの幅を設定
                .FrameInnerThickness = 0                'フレームのInnerエッジの幅を設定
                .FrameOuterThickness = 0                'フレームのOuterエッジの幅を設定
                .FrameColor = System.Drawing.Color.Black        'フレームの色を設定
            End With
        Next
        With Me.leadKiki
            .PaintSizeMode = 3                      'イメージの出力サイズモード
            .FrameThickness = 1                     'フレームの幅を設定
            .FrameInnerThickness = 0                'フレームのInnerエッジの幅を設定
            .FrameOuterThickness = 0                'フレームのOuterエッジの幅を設定
            .FrameColor = System.Drawing.Color.Black        'フレームの色を設定
        End With
        ' The kitchen fan selection frame starts hidden at a fixed position.
        With Me.fraKiki                     '台所用換気扇選択
            .Left = 10
            .Top = 385
            .Visible = False
        End With

        With Me.flexKiki
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .Cols.Count = 12
            .SetData(0, 0, "生産区分")
            .SetData(0, 1, "備考")
            .SetData(0, 2, "品番")
            .SetData(0, 3, "品名")
            .SetData(0, 4, "FD")
            .SetData(0, 5, "網")
            .SetData(0, 6, "価格(税抜)")
            .SetData(0, 7, "色")
            .SetData(0, 8, "材質")
            .SetData(0, 9, "形状")
            .SetData(0, 10, "用途")
            .SetData(0, 11, "Flg")
            .Row = 1
            .RowSel = 1
            .Col = 0
            .ColSel = .Cols.Count - 1
            ' Column 0 gets twice its current width, and the widths recorded below are read after
            ' this change.
            With .Cols(0)
                .WidthDisplay = .WidthDisplay * 2               '生産区分
            End With
            .Cols(2).WidthDisplay = 120
            .Cols(3).WidthDisplay = 230
            .Cols(11).WidthDisplay = 0                      'Flg
        End With
        ' Widths are saved for columns 0, 1, 3, 4, 5, 7, 8, 9 and 10. Columns 2, 6 and 11 are not
        ' saved.
        Me.mintColWidth_Kubun = Me.flexKiki.Cols(0).WidthDisplay
        Me.mintColWidth_Bikou = Me.flexKiki.Cols(1).WidthDisplay
        Me.mintColWidth_HinName = Me.flexKiki.Cols(3).WidthDisplay
        Me.mintColWidth_Hinban_FD = Me.flexKiki.Cols(4).WidthDisplay
        Me.mintColWidth_Ami = Me.flexKiki.Cols(5).WidthDisplay
        Me.mintColWidth_Color = Me.flexKiki.Cols(7).WidthDisplay
        Me.mintColWidth_Zaisitu = Me.flexKiki.Cols(8).WidthDisplay
        Me.mintColWidth_Keijyou = Me.flexKiki.Cols(9).WidthDisplay
        Me.mintColWidth_Youto = Me.flexKiki.Cols(10).WidthDisplay
        ' Both duct buttons are placed exactly over cmdQhiBu, so the three occupy the same spot.
        Me.cmdDuctSyu.Left = Me.cmdQhiBu.Left
        Me.cmdDuctSyu.Top = Me.cmdQhiBu.Top
        Me.cmdDuctExten.Left = Me.cmdQhiBu.Left
        Me.cmdDuctExten.Top = Me.cmdQhiBu.Top

        With Me.cboFYVB
            .Items.Add("FY品番")
            .Items.Add("VB品番")
            ' "他社" is added only when frmMain.mintOtherFD_Disp is 1. This puts "(未指定)" at index 3
            ' in that case and at index 2 otherwise.
            If frmMain.mintOtherFD_Disp = 1 Then .Items.Add("他社")
            .Items.Add("(未指定)")
            .SelectedIndex = 0
        End With

        ' Both revert-to-standard check boxes appear only in EcoMode 1, and they are disabled for
        ' plan group 1.
        With Me.chkKikiListPes
            .Checked = False
            .Text = "標準リストに戻す"
            If gIni.intEcoMode = 1 Then
                .Visible = True
                If L_W.PlanGroupNo = 1 Then
                    .Enabled = False
                Else
                    .Enabled = True
                End If
            Else
                .Visible = False
            End If
        End With

        With Me.chkKikiListPesHood
            .Checked = False
            .Text = "標準リストに戻す"
            If gIni.intEcoMode = 1 Then
                .Visible = True
                If L_W.PlanGroupNo = 1 Then
                    .Enabled = False
                Else
                    .Enabled = True
                End If
            Else
                .Visible = False
            End If
        End With
        With Me.lblLVMainPN
            .Text = ""
        End With

        With Me.NumDai
            .Maximum = 999
        End With

        With Me.lblStatic_12
            .Text = "最大ｾｯﾄ数：(1～99)"
        End With
        ' The label sits 3 pixels above cmdLouver, with its own height subtracted, and starts
        ' hidden.
        With Me.lblHinbanL
            .Left = Me.cmdLouver.Left
            .Top = Me.cmdLouver.Top - Me.lblHinbanL.Height - 3
            .Visible = False
        End With
    End Sub
#End Region

End Class
