''' <summary>
''' Builds a side-by-side comparison of every room row that uses the original product number, then
''' writes the accepted replacement back into frmMain's grids. On Load the grid is laid out and Tag
''' is set to "Initialize". The first Activated event copies the matching rows from
''' frmMain.flexSelect or frmMain.flexOther, chosen by gintHinbanSw, into flexHinban as pairs: an
''' odd row holds the current values and the even row below it holds the proposed ones. That event
''' then sets Tag to "START" so later activations do nothing. Between those steps it reads the
''' master tables for both product numbers to derive the hood number, switch number, counts and
''' airflow for the even rows. OK runs ApplyData, which walks only the even rows, writes each one
''' back to the source row stored in the hidden Select_Row column, and may delete duct pipe rows for
''' that room.
''' </summary>
Public Class frmChgHinban
    ''' <summary>
    ''' Read only in frmChgHinban_Activated, so the caller must set it before the form first
    ''' activates. A value of 1 shows lblQhi_Ten and takes every hood parameter from the Qhi fields
    ''' of mTarKikiBaseFlg; any other value takes them from the mtargetKikiBaseInout entry picked by
    ''' inOut.
    ''' </summary>
    Public mintQhiMode As Short = 0 '0 = 天埋フード（V2戻し）、1 = Qﾌｧﾝ
    ''' <summary>
    ''' Column indexes of flexHinban, starting at 0. Its 24 members must stay in step with
    ''' Cols.Count in InitilizeControls. The even-row colouring spans NotchSyu to HinbanB2 by index,
    ''' so reordering members changes which columns are coloured.
    ''' </summary>
    Private Enum HinbanRevIndex
        Select_Row = 0
        Floor
        RoomName
        NotchSyu
        EffectQ0
        EffectQ
        EffectQ1
        Hinname
        Hinban
        Daisu
        HinnameB1
        HinbanB1
        DaisuB1
        HinnameB2
        HinbanB2
        DaisuB2
        Tanka
        TankaB1
        TankaB2
        Power
        Powerprice
        KikiFlg
        NotchType
        NotchNo
    End Enum
    ''' <summary>
    ''' Called once from frmChgHinban_Load, before any rows exist. Widths are multiples of
    ''' lblDummy.Width, so columns scale with that label's size. Columns given width 0 stay hidden
    ''' but still carry values that ApplyData reads back, such as the source row, unit prices,
    ''' power, equipment flag and notch data.
    ''' </summary>
    Private Sub InitilizeControls()
        With flexHinban
            .Rows.Count = 1
            ' Must equal the member count of HinbanRevIndex; NotchNo, the last member, is column
            ' 23.
            .Cols.Count = 24
            .Rows.Fixed = 1
            .Cols.Fixed = 0
            .SetData(0, HinbanRevIndex.Select_Row, "Row")                               ' SelectIndex
            .SetData(0, HinbanRevIndex.Floor, "階")
            .SetData(0, HinbanRevIndex.RoomName, "部屋名称")
            .SetData(0, HinbanRevIndex.NotchSyu, "ノッチ")
            .SetData(0, HinbanRevIndex.EffectQ0, "排気")
            .SetData(0, HinbanRevIndex.EffectQ, "有効")
            .SetData(0, HinbanRevIndex.EffectQ1, "給気")
            .SetData(0, HinbanRevIndex.Hinname, "　品　　名 ")
            .SetData(0, HinbanRevIndex.Hinban, " 品  番")
            .SetData(0, HinbanRevIndex.Daisu, "個数")
            .SetData(0, HinbanRevIndex.HinnameB1, "   屋外ﾌｰﾄﾞ")
            .SetData(0, HinbanRevIndex.HinbanB1, " フード品番")
            .SetData(0, HinbanRevIndex.DaisuB1, "個数")
            .SetData(0, HinbanRevIndex.HinnameB2, "   スイッチ")
            .SetData(0, HinbanRevIndex.HinbanB2, " スイッチ品番")
            .SetData(0, HinbanRevIndex.DaisuB2, "個数")
            ' Holds the frmMain grid row each pair came from; ApplyData uses it as the write-back
            ' target, so it must never be blank on an even row.
            .Cols(HinbanRevIndex.Select_Row).WidthDisplay = 0                           ' No
            .Cols(HinbanRevIndex.Floor).WidthDisplay = lblDummy.Width * 3.5                              ' 階
            .Cols(HinbanRevIndex.RoomName).WidthDisplay = lblDummy.Width * 6               ' 部屋名称
            .Cols(HinbanRevIndex.NotchSyu).WidthDisplay = lblDummy.Width * 3.5                           ' ノッチ
            .Cols(HinbanRevIndex.EffectQ0).WidthDisplay = lblDummy.Width * 3                          ' 排気
            .Cols(HinbanRevIndex.EffectQ).WidthDisplay = (lblDummy.Width * 3)                          ' 有効
            .Cols(HinbanRevIndex.EffectQ1).WidthDisplay = lblDummy.Width * 3                         '　給気         
            .Cols(HinbanRevIndex.Hinname).WidthDisplay = 0           ' 品名
            .Cols(HinbanRevIndex.Hinban).WidthDisplay = lblDummy.Width * 12.5                          ' 品　　番
            .Cols(HinbanRevIndex.Daisu).WidthDisplay = lblDummy.Width * 2                           '　個数      
            .Cols(HinbanRevIndex.HinnameB1).WidthDisplay = 0               ' 屋外フード品名
            .Cols(HinbanRevIndex.HinbanB1).WidthDisplay = lblDummy.Width * 6                                    ' フード品番
            .Cols(HinbanRevIndex.DaisuB1).WidthDisplay = 0                            ' 個数
            .Cols(HinbanRevIndex.HinnameB2).WidthDisplay = 0                   ' スイッチ
            .Cols(HinbanRevIndex.HinbanB2).WidthDisplay = lblDummy.Width * 5                       ' スイッチ品番
            .Cols(HinbanRevIndex.DaisuB2).WidthDisplay = 0                                ' 個数
            .Cols(HinbanRevIndex.Tanka).WidthDisplay = 0
            .Cols(HinbanRevIndex.TankaB1).WidthDisplay = 0
            .Cols(HinbanRevIndex.TankaB2).WidthDisplay = 0
            .Cols(HinbanRevIndex.Power).WidthDisplay = 0
            .Cols(HinbanRevIndex.Powerprice).WidthDisplay = 0
            .Cols(HinbanRevIndex.KikiFlg).WidthDisplay = 0
            .Cols(HinbanRevIndex.NotchType).WidthDisplay = 0
            .Cols(HinbanRevIndex.NotchNo).WidthDisplay = 0
            ' Editing and sorting are disabled because the pairing relies on each proposed row
            ' sitting directly below its original row; sorting would break that order.
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowEditing = False
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        End With
        ' The fixed width is replaced once AutoSize sizes the label to its text;
        ' frmChgHinban_Activated compares the two resulting widths to place the name labels.
        With lblOrgHinban
            .Width = 235       'ﾀﾞﾐｰ
            .AutoSize = True
        End With
        With lblNewHinban
            .Width = 235       'ﾀﾞﾐｰ
            .AutoSize = True
        End With
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' ApplyData sets its result to True only after it has processed every row. If it returns
        ' at all, it returns True, so the dialog closes with OK unless an exception escapes first.
        If ApplyData() = False Then
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click


        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Activated fires each time the dialog regains focus. The Tag check lets the build run only on
    ''' the first activation after Load, which keeps the grid from being rebuilt and recomputed on
    ''' every focus change.
    ''' </summary>
    Private Sub frmChgHinban_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim i As Short
        Dim r As Short
        Dim j As Short = 0
        Dim tmpAry() As String = {}
        Dim strOrgHinban As String = frmAllRev.mstrOrgHinban
        Dim strNewHinban As String = frmAllRev.mstrNewHinban
        Dim OrgKikiSeq As Short = 0
        Dim NewKikiSeq As Short = 0
        Dim OrgHDFlg As Short = 0
        Dim NewHDFlg As Short = 0
        Dim hhinban As String = ""
        Dim strSWHinban As String = ""
        Dim HDType As Short = 0
        Dim NewHDNum As Short = 0
        Dim strSWNum As Short = 0
        Dim NewCol As Short = 0
        Dim strHoodHinban_Color As String = ""
        Dim NewKikiFlg_N As Integer = 0
        Dim strMainPN As String = ""
        Dim NewMainPN As String = ""
        Dim strParentHinban As String = ""
        Dim str As String
        Dim maxjj As Short
        Dim hinbanarray() As Integer
        Dim kosu As Short

        If Me.Tag <> "Initialize" Then

            Exit Sub
        End If

        If mintQhiMode = 1 Then
            Me.lblQhi_Ten.Visible = True
        Else
            Me.lblQhi_Ten.Visible = False
        End If

        lblOrgHinban.Text = strOrgHinban
        lblNewHinban.Text = strNewHinban
        ' The combo text is split on ':' and the second piece becomes the displayed name. A combo
        ' text without a colon has no element 1, so indexing tmpAry(1) throws.
        tmpAry = frmAllRev.cboOrgHinban.Text.Split(New Char() {":"c})    '区切り文字（:）で区切ります。
        lblOrgHinmei.Text = Trim(tmpAry(1))

        tmpAry = frmAllRev.cboNewHinban.Text.Split(New Char() {":"c})    '区切り文字（:）で区切ります。
        lblNewHinmei.Text = Trim(tmpAry(1))

        ' Both name labels are moved to the right of whichever number label is wider, keeping them
        ' aligned. When neither label is wider than 100 they stay where the designer put them.
        Dim orgWidth As Short = lblOrgHinban.Width
        Dim newWidth As Short = lblNewHinban.Width
        Dim mWidth As Short = 0
        If orgWidth > newWidth Then
            mWidth = orgWidth
        Else
            mWidth = newWidth
        End If
        If mWidth > 100 Then
            lblOrgHinmei.Left = lblOrgHinban.Left + mWidth + 5
            lblNewHinmei.Left = lblNewHinban.Left + mWidth + 5
        End If
        ' Drops any rows from an earlier build and keeps only the header row.
        flexHinban.Rows.Count = 1
        ' Case 0 scans frmMain.flexSelect from row 3 and matches on its column 23. Case 1 scans
        ' frmMain.flexOther from row 1 and matches on column 6. Any other value of gintHinbanSw
        ' adds no rows.
        Select Case gintHinbanSw
            Case 0
                For i = 3 To frmMain.flexSelect.Rows.Count - 1
                    If frmAllRev.mstrOrgHinban = frmMain.flexSelect(i, 23) Then   ' 品番
                        ' Each match adds two rows. With two matching source rows the grid grows
                        ' to 5 rows: rows 1 and 3 hold the originals, rows 2 and 4 the proposals,
                        ' and j ends at 4.
                        flexHinban.Rows.Count += 2
                        j += 1               '配列カウント
                        ' Both rows of the pair get the source index, floor and room name. The
                        ' identical floor and room values let the merge below show them as one
                        ' cell.
                        flexHinban(j, HinbanRevIndex.Select_Row) = i                            ' SelectIndex
                        flexHinban(j + 1, HinbanRevIndex.Select_Row) = i
                        flexHinban(j, HinbanRevIndex.Floor) = frmMain.flexSelect(i, 1)
                        flexHinban(j + 1, HinbanRevIndex.Floor) = frmMain.flexSelect(i, 1)
                        flexHinban(j, HinbanRevIndex.RoomName) = frmMain.flexSelect(i, 2)      ' RoomName
                        flexHinban(j + 1, HinbanRevIndex.RoomName) = frmMain.flexSelect(i, 2)
                        ' Only the odd row receives the current values here; the even row's
                        ' airflow, counts, hood and switch cells are filled in the second pass
                        ' further down.
                        flexHinban(j, HinbanRevIndex.NotchSyu) = frmMain.flexSelect(i, 51)       ' ノッチ種別
                        ' 20140901 追加
                        flexHinban(j, HinbanRevIndex.EffectQ0) = frmMain.flexSelect(i, 16)        ' EffectQ0
                        flexHinban(j, HinbanRevIndex.EffectQ) = frmMain.flexSelect(i, 17)        ' EffectQ
                        ' 20140901 追加
                        flexHinban(j, HinbanRevIndex.EffectQ1) = frmMain.flexSelect(i, 18)      ' EffectQ1
                        flexHinban(j, HinbanRevIndex.Hinname) = frmMain.flexSelect(i, 22)        ' 品名
                        flexHinban(j, HinbanRevIndex.Hinban) = frmMain.flexSelect(i, 23)        ' 品番
                        flexHinban(j, HinbanRevIndex.Daisu) = frmMain.flexSelect(i, 24)        ' 台数
                        flexHinban(j, HinbanRevIndex.HinnameB1) = frmMain.flexSelect(i, 25)       ' 品名B1
                        flexHinban(j, HinbanRevIndex.HinbanB1) = frmMain.flexSelect(i, 26)       ' 品番B1
                        flexHinban(j, HinbanRevIndex.DaisuB1) = frmMain.flexSelect(i, 27)       '台数B1
                        flexHinban(j, HinbanRevIndex.HinnameB2) = frmMain.flexSelect(i, 29)       '品名B2
                        flexHinban(j, HinbanRevIndex.HinbanB2) = frmMain.flexSelect(i, 30)       '品番B2
                        flexHinban(j, HinbanRevIndex.DaisuB2) = frmMain.flexSelect(i, 31)      '台数B2
                        flexHinban(j, HinbanRevIndex.Tanka) = frmMain.flexSelect(i, 37)       '単価
                        flexHinban(j, HinbanRevIndex.TankaB1) = frmMain.flexSelect(i, 38)      '単価B1
                        flexHinban(j, HinbanRevIndex.TankaB2) = frmMain.flexSelect(i, 39)      '単価B2
                        flexHinban(j, HinbanRevIndex.Power) = frmMain.flexSelect(i, 34)
                        flexHinban(j, HinbanRevIndex.Powerprice) = frmMain.flexSelect(i, 35)
                        flexHinban(j, HinbanRevIndex.KikiFlg) = frmMain.flexSelect(i, 40)       ' 機器区分フラグ
                        flexHinban(j, HinbanRevIndex.NotchType) = frmMain.flexSelect(i, 51)
                        flexHinban(j, HinbanRevIndex.NotchNo) = frmMain.flexSelect(i, 50)       ' ノッチ
                        ' This second increment moves j to the proposed row, which for now gets
                        ' only the new name and number from the labels.
                        j += 1               '配列カウント
                        ' 品名,品番
                        flexHinban(j, HinbanRevIndex.Hinname) = lblNewHinmei.Text
                        flexHinban(j, HinbanRevIndex.Hinban) = lblNewHinban.Text
                    End If
                Next
            Case 1     ' 居室外
                ' Outside-room rows have no notch or airflow data to show, so those columns are
                ' hidden for this build only.
                flexHinban.Cols(HinbanRevIndex.NotchSyu).WidthDisplay = 0
                flexHinban.Cols(HinbanRevIndex.EffectQ0).WidthDisplay = 0
                flexHinban.Cols(HinbanRevIndex.EffectQ).WidthDisplay = 0
                flexHinban.Cols(HinbanRevIndex.EffectQ1).WidthDisplay = 0

                For i = 1 To frmMain.flexOther.Rows.Count - 1
                    If frmAllRev.mstrOrgHinban = frmMain.flexOther(i, 6) Then   ' 品番
                        flexHinban.Rows.Count += 2
                        j += 1               '配列カウント
                        flexHinban(j, HinbanRevIndex.Select_Row) = i                            ' SelectIndex
                        flexHinban(j + 1, HinbanRevIndex.Select_Row) = i
                        flexHinban(j, HinbanRevIndex.Floor) = frmMain.flexOther(i, 0)
                        flexHinban(j + 1, HinbanRevIndex.Floor) = frmMain.flexOther(i, 0)
                        flexHinban(j, HinbanRevIndex.RoomName) = frmMain.flexOther(i, 1)      ' RoomName
                        flexHinban(j + 1, HinbanRevIndex.RoomName) = frmMain.flexOther(i, 1)
                        flexHinban(j, HinbanRevIndex.NotchSyu) = ""
                        ' 20140901 追加
                        flexHinban(j, HinbanRevIndex.EffectQ0) = frmMain.flexOther(i, 20)        ' EffectQ0
                        flexHinban(j, HinbanRevIndex.EffectQ) = frmMain.flexOther(i, 21)        ' EffectQ
                        ' 20140901 追加
                        flexHinban(j, HinbanRevIndex.EffectQ1) = frmMain.flexOther(i, 22)      ' EffectQ1
                        flexHinban(j, HinbanRevIndex.Hinname) = frmMain.flexOther(i, 5)        ' 品名
                        flexHinban(j, HinbanRevIndex.Hinban) = frmMain.flexOther(i, 6)        ' 品番
                        flexHinban(j, HinbanRevIndex.Daisu) = frmMain.flexOther(i, 7)        ' 台数
                        flexHinban(j, HinbanRevIndex.HinnameB1) = frmMain.flexOther(i, 8)       ' 品名B1
                        flexHinban(j, HinbanRevIndex.HinbanB1) = frmMain.flexOther(i, 9)       ' 品番B1
                        flexHinban(j, HinbanRevIndex.DaisuB1) = frmMain.flexOther(i, 10)       ' 台数B1
                        flexHinban(j, HinbanRevIndex.HinnameB2) = frmMain.flexOther(i, 12)       '品名B2
                        flexHinban(j, HinbanRevIndex.HinbanB2) = frmMain.flexOther(i, 13)       '品番B2
                        flexHinban(j, HinbanRevIndex.DaisuB2) = frmMain.flexOther(i, 14)      '台数B2
                        flexHinban(j, HinbanRevIndex.Tanka) = frmMain.flexOther(i, 16)       '単価
                        flexHinban(j, HinbanRevIndex.TankaB1) = frmMain.flexOther(i, 17)      '単価B1
                        flexHinban(j, HinbanRevIndex.TankaB2) = frmMain.flexOther(i, 18)      '単価B2
                        ' Power and power price are written as 0 because flexOther carries no such
                        ' columns.
                        flexHinban(j, HinbanRevIndex.Power) = 0
                        flexHinban(j, HinbanRevIndex.Powerprice) = 0                     '電源工事代(居室外に無し)
                        flexHinban(j, HinbanRevIndex.KikiFlg) = frmMain.flexOther(i, 19)       '機器区分フラグ
                        flexHinban(j, HinbanRevIndex.NotchType) = ""
                        flexHinban(j, HinbanRevIndex.NotchNo) = 0                     ' ノッチ
                        j += 1               '配列カウント
                        ' 品名,品番
                        flexHinban(j, HinbanRevIndex.Hinname) = lblNewHinmei.Text
                        flexHinban(j, HinbanRevIndex.Hinban) = lblNewHinban.Text
                    End If
                Next
        End Select
        ' Free merging joins adjacent cells with equal values in the Floor and RoomName columns,
        ' so each pair reads as one room.
        flexHinban.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free
        flexHinban.Cols(HinbanRevIndex.Floor).AllowMerging = True
        flexHinban.Cols(HinbanRevIndex.RoomName).AllowMerging = True
        ' Even rows are the proposed rows; colouring NotchSyu through HinbanB2 marks the values
        ' that ApplyData will write back.
        For i = 1 To flexHinban.Rows.Count - 1
            If i Mod 2 = 0 Then
                Dim csHoneydew As C1.Win.C1FlexGrid.CellStyle = flexHinban.Styles.Add("Honeydew")
                csHoneydew.BackColor = Color.Honeydew
                csHoneydew.ForeColor = Color.Blue
                Dim gcR As C1.Win.C1FlexGrid.CellRange = flexHinban.GetCellRange(i, HinbanRevIndex.NotchSyu, i, HinbanRevIndex.HinbanB2)
                gcR.Style = csHoneydew
            End If
        Next
        '品番

        '変更前
        gcmdMst.CommandText = "select * from MstHin0New WHERE Hinban=? ORDER BY Hinban"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@Hinban", If(strOrgHinban, ""))
        ' Only the first matching row is read. If none is found, strMainPN stays "" and the next
        ' query runs with an empty MainPN.
        gdbRDMst = gcmdMst.ExecuteReader
        If Not gdbRDMst.HasRows Then
        Else
            Do Until Not gdbRDMst.Read

                strMainPN = gdbRDMst("MainPN").ToString     '本体品番

                Exit Do
            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        ' Every row read overwrites OrgKikiSeq and OrgHDFlg, so the last row wins. With no rows
        ' the sequence is 0 and the hood flag is 1. When rows exist, a blank HDType means no hood.
        gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN=?"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@MainPN", strMainPN)
        gdbRDMst = gcmdMst.ExecuteReader
        If Not gdbRDMst.HasRows Then
            OrgKikiSeq = 0
            OrgHDFlg = 1
        Else
            Do Until Not gdbRDMst.Read

                str = gdbRDMst("Kokei").ToString
                OrgKikiSeq = CIntSafty(str)
                If gdbRDMst("HDType").ToString = "" Then        ' Flg
                    OrgHDFlg = 0
                Else
                    OrgHDFlg = 1
                End If
            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
        '変更後

        gcmdMst.CommandText = "select * from MstHin0New WHERE Hinban=? ORDER BY Hinban"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@Hinban", If(strNewHinban, ""))
        ' Same two-step lookup as for the original number: product number to MainPN, then MainPN
        ' to the detail row.
        gdbRDMst = gcmdMst.ExecuteReader
        If Not gdbRDMst.HasRows Then
        Else
            Do Until Not gdbRDMst.Read

                NewMainPN = gdbRDMst("MainPN").ToString     '本体品番

                Exit Do
            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN=?"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@MainPN", NewMainPN)
        gdbRDMst = gcmdMst.ExecuteReader
        ' With no detail rows, NewHDFlg is 1 while the switch number, counts, wind and parent key
        ' keep their empty or zero starting values, and HDType stays 0.
        If Not gdbRDMst.HasRows Then
            NewKikiSeq = 0
            NewHDFlg = 1
        Else
            Do Until Not gdbRDMst.Read

                str = gdbRDMst("Kokei").ToString
                NewKikiSeq = CIntSafty(str)
                If gdbRDMst("HDType").ToString = "" Then        ' Flg
                    NewHDFlg = 0
                Else
                    NewHDFlg = 1
                End If
                ' KikiFlg_N feeds both HDType here and GetInOut below, which picks the hood
                ' parameter set.
                NewKikiFlg_N = CInt(gdbRDMst("KikiFlg_N"))
                HDType = GetKikiType(NewKikiFlg_N)          ' 機器Type = 9:レンジ,100Ｗ電球

                str = gdbRDMst("HDNum").ToString
                NewHDNum = CIntSafty(str)
                strSWHinban = gdbRDMst("SWHinban").ToString
                str = gdbRDMst("SWNum").ToString
                strSWNum = CIntSafty(str)
                ' SA sets NewCol to 1 and EA sets it to 0. Any other value leaves NewCol as it
                ' was, which is 0 on the first row. NewCol later decides whether the count may be
                ' recomputed from room area and which Lo/Hi flag limits notch choice.
                If gdbRDMst("wind").ToString = "SA" Then        ' 
                    NewCol = 1
                ElseIf gdbRDMst("wind").ToString = "EA" Then        ' 
                    NewCol = 0
                End If
                ' The trimmed HDType is the parent key used to look up MstHinS2L below.
                If Trim(gdbRDMst("HDType").ToString) <> "" Then
                    strParentHinban = Trim(gdbRDMst("HDType").ToString)
                Else
                    strParentHinban = ""
                End If

            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        maxjj = 0
        ReDim hinbanarray(100)

        hhinban = ""
        ' With no hood, the jump skips all hood derivation, and the second pass leaves the hood
        ' columns of the proposed rows untouched.
        If NewHDFlg = 0 Then
            hhinban = ""
            strHoodHinban_Color = ""
            GoTo SkipHoodEnd
        End If
        ' When both numbers share the same Kokei, the hood number and hood name are copied from
        ' row 1, the first original row, and reused for every proposed row.
        If OrgKikiSeq = NewKikiSeq Then         ' 台数Ｎｏ

            hhinban = flexHinban(1, HinbanRevIndex.HinbanB1)
            strHoodHinban_Color = flexHinban(1, HinbanRevIndex.HinnameB1)
            GoTo SkipHoodEnd

        End If
        maxjj = 0
        For i = 0 To 99
            hinbanarray(i) = 0
        Next i
        ' Collects the KikiFlg_N of every MstHinS2L row for the parent key into hinbanarray,
        ' counting them in maxjj. The array has indexes 0 to 100.
        If strParentHinban <> "" Then
            gcmdMst.CommandText = "select * from MstHinS2L WHERE HDType =?"
            gcmdMst.Parameters.Clear()
            gcmdMst.Parameters.AddWithValue("@HDType", strParentHinban)
            gdbRDMst = gcmdMst.ExecuteReader
            If Not gdbRDMst.HasRows Then
            Else
                Do Until Not gdbRDMst.Read
                    hinbanarray(maxjj) = CInt(gdbRDMst("KikiFlg_N"))
                    maxjj += 1
                Loop
            End If
            gdbRDMst.Close()
            gcmdMst.Parameters.Clear()
        End If

        Dim B1_kloonHinban As Short = 0
        Dim unklonnB2 As Short = 0
        Dim OutCrollB2 As Short = 0
        Dim Notchinfo As Short = 0
        Dim framePower As Short = 0
        Dim framestyle As Short = 0
        Dim flamewind As Short = 0
        Dim InCrollB2 As Short = 0
        Dim unkloonHinban As Short = 0
        Dim framecolor As String = ""
        Dim inOutinfo As Short = 0
        Dim inOut As Short

        ' 天埋フードから品番を作る。

        inOut = GetInOut(NewKikiFlg_N)
        ' GetInOut's result is folded onto the indexes of mtargetKikiBaseInout: 2 becomes 0, and
        ' outside Q fan mode 3 becomes 1. In Q fan mode a 3 stays 3, but that mode never indexes
        ' mtargetKikiBaseInout.
        If inOut = 2 Then
            inOut = 0
        End If
        If mintQhiMode <> 1 Then    ' 20141021 add
            If inOut = 3 Then
                inOut = 1
            End If
        End If

        ' Each hood parameter below follows one pattern: in Q fan mode it comes from
        ' mTarKikiBaseFlg or a fixed value, otherwise from the mtargetKikiBaseInout entry for
        ' inOut.
        If mintQhiMode = 1 Then
            ' Qﾌｧﾝ
            If mTarKikiBaseFlg.QhiZai = 0 Then
                B1_kloonHinban = 93
            Else
                B1_kloonHinban = 91
            End If
        Else
            B1_kloonHinban = mtargetKikiBaseInout(inOut).Zai
        End If

        If mintQhiMode = 1 Then
            ' Qﾌｧﾝ
            If mTarKikiBaseFlg.QhiShape = 0 Then
                unklonnB2 = 91
            Else
                unklonnB2 = 94
            End If
        Else
            unklonnB2 = mtargetKikiBaseInout(inOut).Shape           ' 20141003 add 
        End If

        ' 20140829 base
        If mintQhiMode = 1 Then
            OutCrollB2 = 0
        Else
            OutCrollB2 = mtargetKikiBaseInout(inOut).Use
        End If

        ' 20140902 外洗い機能
        If mintQhiMode = 1 Then
            ' Qﾌｧﾝ
            InCrollB2 = 0
            unkloonHinban = 0
        Else
            InCrollB2 = mtargetKikiBaseInout(inOut).Garari
            unkloonHinban = mtargetKikiBaseInout(inOut).Ami
        End If
        Select Case gintHinbanSw
            Case 0
                If mintQhiMode = 1 Then
                    Notchinfo = 2
                Else
                    If inOut = 0 Then
                        Notchinfo = 1
                    Else
                        Notchinfo = 0
                    End If

                End If
            Case 1
                If mintQhiMode = 1 Then
                    Notchinfo = 5
                Else
                    If inOut = 0 Then
                        Notchinfo = 4
                    Else
                        Notchinfo = 3
                    End If

                End If
        End Select

        ' Encodes grid kind and placement in one value passed to getHoodHinban_Color: 0 to 2 for
        ' flexSelect and 3 to 5 for flexOther. For example, flexOther outside Q fan mode with
        ' inOut 0 gives 4.
        Select Case gintHinbanSw
            Case 0
                If mintQhiMode = 1 Then
                    inOutinfo = 2
                Else
                    If inOut = 0 Then
                        inOutinfo = 1
                    Else
                        inOutinfo = 0
                    End If
                End If
            Case 1
                If mintQhiMode = 1 Then
                    inOutinfo = 5
                Else
                    If inOut = 0 Then
                        inOutinfo = 4
                    Else
                        inOutinfo = 3
                    End If
                End If
        End Select

        If mintQhiMode = 1 Then
            ' Qﾌｧﾝ
            framePower = mTarKikiBaseFlg.QhiVB    ' 電源
        Else
            framePower = mtargetKikiBaseInout(inOut).VB
        End If
        If mintQhiMode = 1 Then
            ' Qﾌｧﾝ
            framestyle = mTarKikiBaseFlg.QhiFD      ' FD
        Else
            framestyle = mtargetKikiBaseInout(inOut).FD
        End If
        ' 色
        If mintQhiMode = 1 Then
            ' Qﾌｧﾝ
            framecolor = mTarKikiBaseFlg.QhiIro   ' 色
        Else
            framecolor = mtargetKikiBaseInout(inOut).Iro
        End If
        '' 20150109 qhi
        If mintQhiMode = 1 Then
            ''Qﾌｧﾝ
            flamewind = mTarKikiBaseFlg.QhiHiLo   '' Lo/Hi
        Else
            If inOut = 1 Then
                flamewind = mTarKikiBaseFlg.AirInHiLo   '' Lo/Hi
            Else
                flamewind = mTarKikiBaseFlg.HiLo
            End If
        End If


        ' 機器Type = 9:レンジ又は100Ｗ電球

        Dim kirityp As Short
        kirityp = GetKikiType(NewKikiFlg_N)
        ' An HDType of 120 overrides unklonnB2 from either branch above with 94.
        If HDType = 120 Then
            unklonnB2 = 94
        End If
        ' Only this path leaves strHoodHinban_Color blank; the same-Kokei path keeps the copied
        ' hood name. ApplyData looks the hood name up again from the hood number in either case.
        hhinban = getHoodHinban_Color(NewKikiSeq, B1_kloonHinban, unklonnB2, OutCrollB2, inOutinfo, InCrollB2, unkloonHinban, framestyle, framePower, framecolor, kirityp)    ' 20150109 qhi
        strHoodHinban_Color = ""
' All three paths meet here with hhinban and strHoodHinban_Color set: blank for no hood, copied
' when Kokei matches, or derived from getHoodHinban_Color.
SkipHoodEnd:
        '''' 20140822 追加
        Dim hacindex As Short = 0
        Dim HinbanCount As Short = 0
        Dim teiin As Short = 0
        ' Get_Q_HinS1New fills these arrays per notch; 16 slots are allocated, but only indexes 0
        ' to 9 are searched below.
        Dim HacMotor(15) As Single
        Dim HacChamber(15) As Single
        Dim HacJisuu(15) As Single
        Dim HacETeiin(15) As Short

        ' Second pass over the proposed rows only; r - 1 is always the original row of the same
        ' pair.
        For i = 1 To flexHinban.Rows.Count - 1
            If i Mod 2 = 0 Then
                r = i

                ' The proposed count starts as a copy of the original count. It is recomputed only
                ' when NewCol is 1, the source is flexSelect and HDType is 9.
                If NewCol = 0 Then
                    flexHinban(r, HinbanRevIndex.Daisu) = flexHinban(r - 1, HinbanRevIndex.Daisu)
                Else
                    flexHinban(r, HinbanRevIndex.Daisu) = flexHinban(r - 1, HinbanRevIndex.Daisu)
                    Select Case gintHinbanSw

                        Case 0
                            If HDType = 9 Then      ' 機器Type = 9:レンジ又は100Ｗ電球
                                Dim TmpRoomArea As Single                                   ' 面積
                                Dim tsubo As Short
                                tsubo = 0
                                ' Room area from the source row is divided by 1.65. Below 12 the
                                ' count is 1 and below 24 it is 2; otherwise it is the result
                                ' divided by 12, rounded up. For example, area 49.5 gives 30, so
                                ' ceil(2.5) = 3.
                                TmpRoomArea = CSngSafty(frmMain.flexSelect(flexHinban(r, HinbanRevIndex.Select_Row), SelectTextMatrixIndex.gcintSelectIdx_RoomArea))
                                TmpRoomArea = TmpRoomArea / 1.65
                                If TmpRoomArea < 12 Then
                                    tsubo = 1
                                ElseIf TmpRoomArea < 24 Then
                                    tsubo = 2
                                Else
                                    tsubo = Math.Ceiling(TmpRoomArea / 12)
                                    ' An exact multiple of 12 adds one more. For example, area
                                    ' 39.6 gives 24, ceil gives 2, 24 - 24 = 0, so the count
                                    ' becomes 3.
                                    If (TmpRoomArea - (tsubo * 12)) = 0 Then
                                        tsubo = tsubo + 1
                                    End If
                                End If
                                flexHinban(r, HinbanRevIndex.Daisu) = tsubo
                            End If
                        Case 1


                    End Select

                End If

                ' The hood count is the proposed room count times HDNum from the detail row. For
                ' example, 3 units with HDNum 1 gives 3.
                If NewHDFlg = 1 Then
                    flexHinban(r, HinbanRevIndex.HinnameB1) = strHoodHinban_Color
                    flexHinban(r, HinbanRevIndex.HinbanB1) = hhinban
                    flexHinban(r, HinbanRevIndex.DaisuB1) = CIntSafty(flexHinban(r, HinbanRevIndex.Daisu)) * NewHDNum            ' 個数

                End If
                ' The switch number and count are written even when there is no hood. A count of 2
                ' with SWNum 1 gives 2, and a blank SWHinban writes a blank number.
                flexHinban(r, HinbanRevIndex.HinnameB2) = ""    ' Ｂ２品名
                flexHinban(r, HinbanRevIndex.HinbanB2) = strSWHinban    ' SW品番
                flexHinban(r, HinbanRevIndex.DaisuB2) = CIntSafty(flexHinban(r, HinbanRevIndex.Daisu)) * strSWNum

                ' 機器Type
                flexHinban(r, HinbanRevIndex.KikiFlg) = HDType
                ' The same hood number and MainPN are used for every row, so each row receives the
                ' same notch arrays and teiin.
                Call Get_Q_HinS1New(NewMainPN, hhinban, HacMotor, HacChamber, HacJisuu, HacETeiin, teiin)

                ' Picks the first notch, index 0 to 9, with a nonzero chamber value and HacETeiin
                ' = 1, writes its airflow and notch data, then stops. HinbanCount counts per room,
                ' so every room gets its notch.
                HinbanCount = 0
                For hacindex = 0 To 9                                               ' 20140826add for
                    If HacChamber(hacindex) <> 0 And HacETeiin(hacindex) = 1 Then
                        If mintQhiMode = 1 Then
                            If mTarKikiBaseFlg.QhiHiLo = 1 Then
                                If HinbanCount > 0 Then
                                    Continue For
                                End If
                            End If
                        Else
                            If NewCol = 0 Then
                                If mTarKikiBaseFlg.HiLo = 1 Then
                                    If HinbanCount > 0 Then
                                        Continue For
                                    End If
                                End If
                            Else
                                If mTarKikiBaseFlg.AirInHiLo = 1 Then
                                    If HinbanCount > 0 Then
                                        Continue For
                                    End If
                                End If
                            End If
                        End If

                        ' The notch label is taken from frmMain.cboNotch at the same index, only
                        ' when teiin is positive. Otherwise the proposed NotchSyu stays blank. If
                        ' no notch qualifies, all airflow and notch cells of the row stay blank.
                        If teiin > 0 Then       ' 給気口
                            flexHinban(r, HinbanRevIndex.NotchSyu) = frmMain.cboNotch.Items(hacindex)
                        End If

                        ' Airflow values are per-unit figures times the proposed count. For
                        ' example, motor 100, chamber 80, jisuu 60 and count 2 give "200.00",
                        ' "160.00" and "120.00".
                        kosu = CIntSafty(flexHinban(r, HinbanRevIndex.Daisu))
                        flexHinban(r, HinbanRevIndex.EffectQ0) = Format((HacMotor(hacindex) * kosu), "0.00")               ' 有効風量
                        ' The effective value uses the chamber figure only when both motor and
                        ' jisuu are nonzero. Otherwise optRASA_0 on frmMain chooses between jisuu
                        ' and motor.
                        If HacMotor(hacindex) <> 0 And HacJisuu(hacindex) <> 0 Then
                            flexHinban(r, HinbanRevIndex.EffectQ) = Format((HacChamber(hacindex) * kosu), "0.00")
                        Else
                            If frmMain.optRASA_0.Checked = True Then    '  給気有効風量(機器・給気)
                                flexHinban(r, HinbanRevIndex.EffectQ) = Format((HacJisuu(hacindex) * kosu), "0.00")
                            Else
                                flexHinban(r, HinbanRevIndex.EffectQ) = Format((HacMotor(hacindex) * kosu), "0.00")
                            End If
                        End If
                        flexHinban(r, HinbanRevIndex.EffectQ1) = Format((HacJisuu(hacindex) * kosu), "0.00")
                        flexHinban(r, HinbanRevIndex.NotchType) = teiin
                        ' Stored 1-based, so index 0 becomes notch 1. ApplyData passes this value
                        ' to GetPow_MstHinSPEC.
                        flexHinban(r, HinbanRevIndex.NotchNo) = hacindex + 1


                        HinbanCount += 1
                        Exit For
                    End If
                Next
            End If
        Next i

        ' From here on, Activated exits at once, so the computed grid survives focus changes until
        ' the dialog closes.
        Me.Tag = "START"

        ' A hood was required but no number could be derived, so the user is told to set the hood
        ' number by hand.
        If NewHDFlg = 1 Then
            If Trim(hhinban) = "" Then
                MsgBox("条件に合うフード品番が決定できません。" & vbCrLf & "手動でフード品番を変更して下さい。", MsgBoxStyle.Exclamation, "フード品番変更")
            End If
        End If
    End Sub

    Private Sub frmChgHinban_AutoValidateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AutoValidateChanged

    End Sub

    ''' <summary>
    ''' InitilizeControls must run before Tag is set, because Activated relies on the columns it
    ''' creates.
    ''' </summary>
    Private Sub frmChgHinban_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        InitilizeControls()

        Me.Tag = "Initialize"
    End Sub
    ''' <summary>
    ''' Returns True once every proposed row has been written back. Odd rows are never read, so only
    ''' the computed proposals reach frmMain. Writes go straight into frmMain's grids and the
    ''' database; nothing is rolled back if a later row fails.
    ''' </summary>
    Private Function ApplyData() As Boolean

        Dim r As Short = 0
        Dim i As Short, j As Short, k As Integer
        Dim kosu As Short = 0
        Dim kosub1 As Short = 0
        Dim kosub2 As Short = 0
        Dim effect As Single
        Dim EffectQ As Single
        Dim Effectq1 As Single
        Dim L_W_Hz As Short, L_W_Location As Short
        Dim hinban As Short = 0
        Dim Select_Row As Short = 0
        ApplyData = False

        Dim NewHinban As String = Trim(lblNewHinban.Text)
        Dim OrgHinban As String = Trim(lblOrgHinban.Text)
        Dim strExHinmei As String = ""
        Dim strExHinban As String = ""
        Dim strHinban As String
        Dim strWork As String
        Dim strMainPN As String
        Dim strParentHinban As String

        L_W_Hz = L_W.Hz
        L_W_Location = L_W.Location

        Select Case gintHinbanSw
            Case 0
                ' Even rows only. Select_Row maps each one to its flexSelect row.
                For r = 1 To flexHinban.Rows.Count - 1
                    If r Mod 2 = 0 Then
                        kosub1 = CIntSafty(flexHinban(r, HinbanRevIndex.DaisuB1))       '台数B1ｾｯﾄ
                        kosub2 = CIntSafty(flexHinban(r, HinbanRevIndex.DaisuB2))         '台数B2
                        kosu = CIntSafty(flexHinban(r, HinbanRevIndex.Daisu))                           '台数
                        Select_Row = CIntSafty(flexHinban(r, HinbanRevIndex.Select_Row))                               ' 選択行
                        EffectQ = CSngSafty(flexHinban(r, HinbanRevIndex.EffectQ0))                           ' EffectQ0
                        ' Values are round-tripped through CSngSafty and fixed two-decimal format
                        ' before they reach flexSelect.
                        frmMain.flexSelect(Select_Row, 16) = Format(EffectQ, "0.00")

                        Effectq1 = CSngSafty(flexHinban(r, HinbanRevIndex.EffectQ))                           ' EffectQ
                        frmMain.flexSelect(Select_Row, 17) = Format(Effectq1, "0.00")

                        effect = CSngSafty(flexHinban(r, HinbanRevIndex.EffectQ1))                           ' EffectQ1
                        frmMain.flexSelect(Select_Row, 18) = Format(effect, "0.00")

                        frmMain.flexSelect(Select_Row, 22) = flexHinban(r, HinbanRevIndex.Hinname)      ' 品名
                        frmMain.flexSelect(Select_Row, 23) = flexHinban(r, HinbanRevIndex.Hinban)       ' 品番

                        frmMain.flexSelect(Select_Row, 24) = flexHinban(r, HinbanRevIndex.Daisu)          ' 台数

                        ' 単価
                        strHinban = Trim(flexHinban(r, HinbanRevIndex.Hinban))
                        ' Unit price comes from the new product number. The same k, as it stands
                        ' after each SetHinmeiTanka call, is also written to the hood and switch
                        ' price columns.
                        k = GetTanka(strHinban)
                        frmMain.flexSelect(Select_Row, 37) = k

                        SetHinmeiTanka(Trim(flexHinban(r, HinbanRevIndex.HinbanB1)), k, strExHinmei)
                        frmMain.flexSelect(Select_Row, 25) = strExHinmei                '品名B1

                        frmMain.flexSelect(Select_Row, 26) = flexHinban(r, HinbanRevIndex.HinbanB1)
                        frmMain.flexSelect(Select_Row, 27) = flexHinban(r, HinbanRevIndex.DaisuB1)

                        frmMain.flexSelect(Select_Row, 38) = k

                        SetHinmeiTanka(Trim(flexHinban(r, HinbanRevIndex.HinbanB2)), k, strExHinban)
                        frmMain.flexSelect(Select_Row, 29) = strExHinban

                        ' A source row that had a switch number but a count of 0 keeps its count
                        ' at 0 while its switch number is replaced.
                        hinban = 0
                        If frmMain.flexSelect(Select_Row, 31) = 0 And Trim(frmMain.flexSelect(Select_Row, 30)) <> "" Then
                            hinban = 1
                        End If
                        frmMain.flexSelect(Select_Row, 30) = flexHinban(r, HinbanRevIndex.HinbanB2)

                        If hinban = 1 Then
                            frmMain.flexSelect(Select_Row, 31) = 0
                        Else
                            frmMain.flexSelect(Select_Row, 31) = flexHinban(r, HinbanRevIndex.DaisuB2)
                        End If
                        frmMain.flexSelect(Select_Row, 39) = k
                        frmMain.flexSelect(Select_Row, 40) = flexHinban(r, HinbanRevIndex.KikiFlg)                  ' 機器区分
                        frmMain.flexSelect(Select_Row, 48) = 2
                        frmMain.flexSelect(Select_Row, 50) = flexHinban(r, HinbanRevIndex.NotchNo)
                        frmMain.flexSelect(Select_Row, 51) = flexHinban(r, HinbanRevIndex.NotchSyu)             ' ノッチ種別
                        Dim L_W_Hz_ As Single = 0
                        Dim L_W_Loc_ As Single = 0
                        Dim intNotchNo As Short
                        Dim intSpecKbn As Short

                        strWork = flexHinban(r, HinbanRevIndex.Hinban)
                        intNotchNo = flexHinban(r, HinbanRevIndex.NotchNo)
                        strParentHinban = ""
                        intSpecKbn = 0

                        ' The parent key and spec kind are reset to empty and 0 for every row
                        ' before the call. The power value goes to column 34, and the price goes
                        ' to column 35 rounded to a whole number.
                        GetPow_MstHinSPEC(strWork, intNotchNo, strParentHinban, intSpecKbn, L_W_Hz_, L_W_Loc_, 100)
                        frmMain.flexSelect(Select_Row, 34) = L_W_Hz_
                        frmMain.flexSelect(Select_Row, 35) = Format(L_W_Loc_, "0")

                        '天埋フード
                        Debug.Print(CStr(frmMain.flexSelect(Select_Row, 42)))
                        ' Duct cleanup runs only for rows whose column 42 is 1 or more. That
                        ' column is first reset, to 0 or to the Q fan value when IsQhi_Ten reports
                        ' 1.
                        If frmMain.flexSelect(Select_Row, 42) >= 1 Then

                            frmMain.flexSelect(Select_Row, 42) = 0
                            ' 20150112 qhi
                            If IsQhi_Ten(GetKikiFlg_N(strWork)) = 1 Then
                                ' Qﾌｧﾝ
                                frmMain.flexSelect(Select_Row, 42) = 10001000
                            End If
                            frmMain.flexSelect(Select_Row, 21) = ""

                            Dim A_Hinban As Short
                            A_Hinban = 0
                            Dim roomid_ As Short = CIntSafty(frmMain.flexSelect(Select_Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                            Dim roomidsub__ As Short = CIntSafty(frmMain.flexSelect(Select_Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))

                            ' Both ids are numeric Short values concatenated into the SQL text.
                            gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=" & roomid_ & " AND RoomIDSub = " & roomidsub__
                            gdbRD = gcmd.ExecuteReader()

                            If gdbRD.HasRows = False Then
                                A_Hinban = 0
                            Else
                                Do Until gdbRD.Read = False
                                    ' Errors inside a row comparison are ignored so the loop keeps
                                    ' reading; On Error GoTo 0 restores normal error handling
                                    ' after each row.
                                    On Error Resume Next
                                    strHinban = ""
                                    strMainPN = ""
                                    strHinban = basSetData.GetMainPN(OrgHinban)
                                    strMainPN = basSetData.GetMainPN(CStr(gdbRD("Hinban")))

                                    ' A match needs a nonblank MainPN on the duct row that equals
                                    ' the original number's MainPN.
                                    If strMainPN <> "" And strHinban = strMainPN Then
                                        A_Hinban = 1
                                    End If
                                    On Error GoTo 0
                                Loop
                            End If
                            gdbRD.Close()

                            ' One matching duct row is enough to delete every tblDuctPipe row of
                            ' the room, not just the matching ones.
                            If A_Hinban = 1 Then

                                gcmd.CommandText = "DELETE FROM tblDuctPipe WHERE RoomID=" & roomid_ & " AND RoomIDSub = " & roomidsub__
                                i = gcmd.ExecuteNonQuery()
                            End If

                            ' The multi table is checked only when no single-table match was
                            ' found.
                            If A_Hinban = 0 Then


                                gcmd.CommandText = "SELECT * FROM tblDuctPipeMulti WHERE RoomID=" & roomid_ & " AND RoomIDSub = " & roomidsub__
                                gdbRD = gcmd.ExecuteReader()

                                If gdbRD.HasRows = False Then
                                    A_Hinban = 0
                                Else
                                    Do Until gdbRD.Read = False
                                        On Error Resume Next
                                        strMainPN = ""
                                        strHinban = basSetData.GetMainPN(OrgHinban)
                                        strMainPN = basSetData.GetMainPN(CStr(gdbRD("Hinban")))
                                        ' Unlike the single-table check, a blank MainPN on both
                                        ' sides also counts as a match here.
                                        If strHinban = strMainPN Then
                                            A_Hinban = 1
                                        End If
                                        On Error GoTo 0
                                    Loop
                                End If
                                gdbRD.Close()

                                If A_Hinban = 1 Then

                                    gcmd.CommandText = "DELETE FROM tblDuctPipeMulti WHERE RoomID=" & roomid_ & " AND RoomIDSub = " & roomidsub__
                                    i = gcmd.ExecuteNonQuery()
                                End If
                            End If
                        End If '' 20150112 追加

                    End If
                Next

            ' Same write-back for flexOther rows, without airflow, power or notch columns.
            Case 1
                For r = 1 To flexHinban.Rows.Count - 1
                    If r Mod 2 = 0 Then
                        kosub1 = CIntSafty(flexHinban(r, HinbanRevIndex.DaisuB1))       '台数B1ｾｯﾄ
                        kosub2 = CIntSafty(flexHinban(r, HinbanRevIndex.DaisuB2))         '台数B2
                        kosu = CIntSafty(flexHinban(r, HinbanRevIndex.Daisu))                           '台数
                        Select_Row = CIntSafty(flexHinban(r, HinbanRevIndex.Select_Row))                               ' 選択行

                        frmMain.flexOther(Select_Row, 5) = flexHinban(r, HinbanRevIndex.Hinname)      ' 品名
                        frmMain.flexOther(Select_Row, 6) = flexHinban(r, HinbanRevIndex.Hinban)       ' 品番

                        frmMain.flexOther(Select_Row, 7) = flexHinban(r, HinbanRevIndex.Daisu)          ' 台数
                        ' 単価
                        strHinban = Trim(flexHinban(r, HinbanRevIndex.Hinban))
                        k = GetTanka(strHinban)
                        frmMain.flexOther(Select_Row, 16) = k

                        SetHinmeiTanka(Trim(flexHinban(r, HinbanRevIndex.HinbanB1)), k, strExHinmei)
                        frmMain.flexOther(Select_Row, 8) = strExHinmei                '品名B1

                        frmMain.flexOther(Select_Row, 9) = flexHinban(r, HinbanRevIndex.HinbanB1)
                        frmMain.flexOther(Select_Row, 10) = flexHinban(r, HinbanRevIndex.DaisuB1)

                        frmMain.flexOther(Select_Row, 17) = k

                        SetHinmeiTanka(Trim(flexHinban(r, HinbanRevIndex.HinbanB2)), k, strExHinban)
                        frmMain.flexOther(Select_Row, 12) = strExHinban

                        hinban = 0
                        If frmMain.flexOther(Select_Row, 14) = 0 And Trim(frmMain.flexOther(Select_Row, 13)) <> "" Then
                            hinban = 1
                        End If
                        frmMain.flexOther(Select_Row, 13) = flexHinban(r, HinbanRevIndex.HinbanB2)
                        If hinban = 1 Then
                            frmMain.flexOther(Select_Row, 14) = 0
                        Else
                            frmMain.flexOther(Select_Row, 14) = flexHinban(r, HinbanRevIndex.DaisuB2)
                        End If
                        frmMain.flexOther(Select_Row, 18) = k
                        frmMain.flexOther(Select_Row, 19) = flexHinban(r, HinbanRevIndex.KikiFlg)
                        frmMain.flexOther(Select_Row, 29) = 2

                        ' Column 23 is reset to 0 for every row, then set to the Q fan value when
                        ' IsQhi_Ten reports 1 for the new number.
                        frmMain.flexOther(Select_Row, 23) = 0

                        strWork = Trim(flexHinban(r, HinbanRevIndex.Hinban))
                        '天埋フード
                        ' 20150112 qhi
                        If IsQhi_Ten(GetKikiFlg_N(strWork)) = 1 Then
                            ' Qﾌｧﾝ
                            frmMain.flexOther(Select_Row, 23) = 10001000
                        End If

                        frmMain.flexOther(Select_Row, 4) = ""    ' ｽｲｯﾁ品番"
                        Dim A_Hinban As Short = 0
                        Dim roomid_ As Short = CIntSafty(frmMain.flexOther(Select_Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                        Dim roomidsub__ As Short = CIntSafty(frmMain.flexOther(Select_Row, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))
                        ' Only duct rows with KikiType 1 are checked and deleted, and the multi
                        ' table is not touched for outside-room rows.
                        gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=" & roomid_ & " AND RoomIDSub = " & roomidsub__ & " AND KikiType=1"
                        gdbRD = gcmd.ExecuteReader()
                        If gdbRD.HasRows = False Then
                            A_Hinban = 0
                        Else
                            Do Until gdbRD.Read = False
                                On Error Resume Next
                                strHinban = basSetData.GetMainPN(OrgHinban)
                                Dim strhhinban As String = ""
                                strhhinban = basSetData.GetMainPN(CStr(gdbRD("Hinban")))

                                If strHinban = strhhinban Then
                                    A_Hinban = 1
                                End If
                                On Error GoTo 0
                            Loop
                        End If
                        gdbRD.Close()
                        If A_Hinban = 1 Then
                            gcmd.CommandText = "DELETE FROM tblDuctPipe WHERE RoomID=" & roomid_ & " AND RoomIDSub = " & roomidsub__ & " AND KikiType=1"
                            j = gcmd.ExecuteNonQuery()
                        End If
                    End If
                Next
        End Select
        ' Reached only after all rows are written; the OK handler closes the dialog on this
        ' result.
        ApplyData = True

    End Function

End Class
