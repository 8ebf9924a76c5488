' Two button handlers on frmHinban that open sub-selections for the main product number shown in
' lblHinbanPN. The louver handler finds the LVType for that number, lists matching candidate
' hinban from MstHinS4LNew in flexKiki with name, price and production class, and then selects the
' first row. The other handler checks the main product's KikiFlg_N, resolves a selection code from
' the button Tag or from frmMain's grid, and opens frmQhiDuct modally. Both share the command and
' reader objects in basFanPlanning, so each query clears parameters and closes the reader before
' the next one runs.
Option Strict Off
Option Explicit On

Partial Friend Class frmHinban
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdLouver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLouver.Click
		
		Dim intVal As Integer
		
		Dim i As Short
		Dim intKiki As Short
		Dim strKikiFlg As String
		Dim intKikiListRow As Short
		
		Dim strKiki As String
		
		Dim strFilterPN As String
		
		Dim dblDataTanka As Integer
		Dim strDataTanka As String
		Dim strMEsc As String
		
		Dim iListPlanGroupNo As Short
		
		Dim strHinKouhouFilter As String
		Dim intHinKouhouCount As Short
		
		Dim strFilterName As String
		Dim strSeisanKbn As String
		Dim intOpenShimeStatus As Short
		
		Dim strNow As String
		Dim strKariNouki As String
		Dim strSeisan As String
		
		Dim intIndex As Short
		
		' These selection controls are left disabled here while the candidate list in fraKiki is
		' shown.
		cboColor.Enabled = False
		cboShape.Enabled = False
		cboKikiSyu.Enabled = False
		cboLH.Enabled = False
		cboRoomType.Enabled = False
		cboSw.Enabled = False
		cboFYVB.Enabled = False
		cmdApply.Enabled = False
		For intIndex = 0 To 2
			cmdHontai(intIndex).Enabled = False
		Next 
		
		cmdSentei.Enabled = False
		cmdDuctCalc.Enabled = False
		txtMax.Enabled = False
		
		fraKiki.Visible = True
		
		mintSenSw = 3
		
		' The grid is cut back to the header row, then i = 1 adds one empty row. From here i
		' always points at the next free row, and Rows.Count stays at i + 1, so a blank row trails
		' the list until it is removed near the end.
		flexKiki.Rows.Count = 1
		
		i = 1
		
		flexKiki.Rows.Count = i + 1
		
		strFilterPN = Trim(lblHinbanPN.Text)
		' -- 品番リスト設定
		
		If basKikiFlg_N.IsSizen_Ten(GetKikiFlg_N(strFilterPN)) = 1 Then
			'品番変更のグリルを切り替える
			strMEsc = ""
            ' This branch uses only the first matching grille row, because of the Exit Do in the
            ' read loop.
            basFanPlanning.gcmdMst.Parameters.Clear()
            basFanPlanning.gcmdMst.CommandText = "select * from tbl_grille_V WHERE MainPN_GR=? Order by MainPN_GR"
            basFanPlanning.gcmdMst.Parameters.AddWithValue("@MainPN_GR", strFilterPN)

            basFanPlanning.gdbRDMst = basFanPlanning.gcmdMst.ExecuteReader
            Do While basFanPlanning.gdbRDMst.Read
                strMEsc = Trim(basFanPlanning.gdbRDMst("LVType").ToString())
                Exit Do
            Loop
            basFanPlanning.gdbRDMst.Close()
            basFanPlanning.gcmdMst.Parameters.Clear()

            ' An empty LVType means no grille row matched or its LVType was blank. The handler
            ' shows the message, runs cmdSelect_0_Click with cmdSelect_1 as sender, and leaves
            ' without listing anything.
            If strMEsc = "" Then
                MsgBox("本体　自然給気口（天井）を選定してからﾙｰﾊﾞｰ品番変更を行って下さい。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Call cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                Exit Sub
            End If

        Else
            basFanPlanning.gcmdMst.Parameters.Clear()
            basFanPlanning.gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN=?"
            basFanPlanning.gcmdMst.Parameters.AddWithValue("@MainPN", strFilterPN)

            ' When gintHinbanSw is 0, only rows with Flg_Jouji=1 are searched.
            If basFanPlanning.gintHinbanSw = 0 Then
                basFanPlanning.gcmdMst.CommandText = basFanPlanning.gcmdMst.CommandText & " AND Flg_Jouji=1"
            End If

            basFanPlanning.gcmdMst.CommandText = basFanPlanning.gcmdMst.CommandText & " ORDER BY MainPN"

            basFanPlanning.gdbRDMst = basFanPlanning.gcmdMst.ExecuteReader
            strMEsc = ""

            If basFanPlanning.gdbRDMst.HasRows = False Then
                strMEsc = ""
            Else
                ' Unlike the grille branch, this loop reads every row and keeps the last non-blank
                ' LVType.
                Do Until Not basFanPlanning.gdbRDMst.Read
                    If Trim(basFanPlanning.gdbRDMst("LVType").ToString()) <> "" Then
                        strMEsc = basFanPlanning.gdbRDMst("LVType").ToString()
                    End If
                Loop
            End If

            basFanPlanning.gdbRDMst.Close()
            basFanPlanning.gcmdMst.Parameters.Clear()

            If strMEsc = "" Then
                MsgBox("本体（天井埋込扇）を選定してからﾙｰﾊﾞｰ品番変更を行って下さい。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Call cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                Exit Sub
            End If

        End If

        intHinKouhouCount = 0
        strHinKouhouFilter = ""

        basFanPlanning.gcmdMst.Parameters.Clear()
        basFanPlanning.gcmdMst.CommandText = "select * from MstHinS4LNew WHERE LVType=? ORDER BY Hinban"
        basFanPlanning.gcmdMst.Parameters.AddWithValue("@LVType", strMEsc)


        basFanPlanning.gdbRDMst = basFanPlanning.gcmdMst.ExecuteReader
        ' With no candidates, control jumps to the exit label so the reader is still closed. i
        ' stays 1, which leaves only the blank row.
        If basFanPlanning.gdbRDMst.HasRows = False Then
            GoTo Exit_cmdLouver_Click
        End If

        Do Until Not basFanPlanning.gdbRDMst.Read
            ' The query is ordered by Hinban, so comparing with the row just written skips
            ' consecutive duplicates. For the first candidate, the comparison is with header cell
            ' (0, 2).
            If Trim(flexKiki.Item(i - 1, 2)) = Trim(basFanPlanning.gdbRDMst("Hinban").ToString()) Then
                GoTo NEXT_LOOP
            End If

            strHinKouhouFilter = basFanPlanning.gdbRDMst("Hinban").ToString()


            iListPlanGroupNo = 0
            ' The plan group is 1 when chkKikiListPes is checked, otherwise it is L_W.PlanGroupNo.
            If chkKikiListPes.Checked = True Then
                iListPlanGroupNo = 1
            Else
                iListPlanGroupNo = basFanPlanning.L_W.PlanGroupNo
            End If

            intHinKouhouCount = getMescNew(strHinKouhouFilter, iListPlanGroupNo)

            ' A candidate for which getMescNew returns 1 is left out of the list.
            If intHinKouhouCount = 1 Then
                GoTo NEXT_LOOP
            End If

            flexKiki.SetData(i, 2, strHinKouhouFilter)

            i = i + 1

            flexKiki.Rows.Count = i + 1
NEXT_LOOP:
        Loop

Exit_cmdLouver_Click:

        basFanPlanning.gdbRDMst.Close()
        basFanPlanning.gcmdMst.Parameters.Clear()

        ' Each row, including the trailing blank one, gets its name in column 3 and its price in
        ' column 6. For example, a price of 12345 formatted with "###,##0" shows as "12,345".
        For intKiki = 1 To flexKiki.Rows.Count - 1
            strDataTanka = ""
            strFilterName = Trim(flexKiki.Item(intKiki, 2))

            Call SetHinmeiTanka(strFilterName, dblDataTanka, strDataTanka)
            flexKiki.SetData(intKiki, 3, strDataTanka)
            flexKiki.SetData(intKiki, 6, Format(dblDataTanka, "###,##0"))
        Next 

        ' Columns 1, 4, 5 and 7 to 10 are hidden by giving them zero width, and only columns 0 and
        ' 3 get set widths.
        flexKiki.Cols(1).WidthDisplay = 0

        For intKiki = 4 To 5
            flexKiki.Cols(intKiki).WidthDisplay = 0
        Next 

        For intKiki = 7 To 10
            flexKiki.Cols(intKiki).WidthDisplay = 0
        Next 

        flexKiki.Cols(0).WidthDisplay = mintColWidth_Kubun
        flexKiki.Cols(3).WidthDisplay = mintColWidth_HinName


        '  ***** 生産区分をセットする *****
        If i > 1 Then
            strNow = ""
            strKariNouki = ""
            strSeisan = ""

            strNow = Format(Now, "yyyy/MM/dd")

            For intIndex = 1 To flexKiki.Rows.Count - 1

                intOpenShimeStatus = 0

                ' getSeisanKbn returns the production class and fills intOpenShimeStatus through
                ' its argument. A blank class writes "" and 0 into columns 0 and 11.
                strSeisan = getSeisanKbn(Trim(flexKiki.Item(intIndex, 2)), intOpenShimeStatus)
                If strSeisan <> "" Then
                    flexKiki.Item(intIndex, 0) = strSeisan
                    flexKiki.Item(intIndex, 11) = intOpenShimeStatus
                Else
                    flexKiki.Item(intIndex, 0) = ""

                    flexKiki.Item(intIndex, 11) = 0

                End If

                '  ***** ここまで *****
            Next 
        End If

        If i > 1 Then
            ' This removes the trailing blank row, selects all columns of row 1, and raises
            ' flexKiki_ClickEvent as if that row had been clicked.
            flexKiki.Rows.Count = flexKiki.Rows.Count - 1
            flexKiki.Row = 1
            flexKiki.RowSel = 1
            flexKiki.Col = 0
            flexKiki.ColSel = flexKiki.Cols.Count - 1
            flexKiki.Focus()
            Call flexKiki_ClickEvent(flexKiki, New System.EventArgs())
        End If

        ' The header text of the hinban column is set last, after all data rows are filled.
        flexKiki.Item(0, 2) = "品番"

    End Sub
    Private Sub cmdQhiBu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQhiBu.Click

        Dim intKikiFlg As Integer
        Dim intSentei As Integer
        Dim strFilterPN As String


        strFilterPN = Trim(lblHinbanPN.Text)
        ' When several rows match, the last row's KikiFlg_N is used. When no row matches, the flag
        ' stays 0.
        basFanPlanning.gcmdMst.Parameters.Clear()
        basFanPlanning.gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN =?"
        basFanPlanning.gcmdMst.Parameters.AddWithValue("@MainPN", strFilterPN)

        basFanPlanning.gdbRDMst = basFanPlanning.gcmdMst.ExecuteReader
        If basFanPlanning.gdbRDMst.HasRows = False Then
            intKikiFlg = 0
        Else
            Do Until Not basFanPlanning.gdbRDMst.Read
                intKikiFlg = CLngSafty(basFanPlanning.gdbRDMst("KikiFlg_N").ToString())
            Loop
        End If

        basFanPlanning.gdbRDMst.Close()
        basFanPlanning.gcmdMst.Parameters.Clear()

        ' The dialog opens only when IsQhi_Ten returns 1 for the flag. Any other result shows the
        ' message and stops.
        If basKikiFlg_N.IsQhi_Ten(intKikiFlg) = 1 Then
            'OK
        Else
            'NO
            MsgBox("Q-hiﾌｧﾝ（天埋形）の選定がされていません。" & vbCrLf & "選定を行って下さい。", MsgBoxStyle.Exclamation, "Q-hiﾌｧﾝ（天埋形）部材選定")
            Exit Sub
        End If

        intSentei = 0
        ' A nonzero Tag takes priority. Otherwise the DuctSw column of the current row in frmMain
        ' is read, from flexSelect when gintHinbanSw is 0 or from flexOther when it is 1. Any
        ' other switch value leaves 0.
        If CLngSafty(cmdQhiBu.Tag) <> 0 Then
            intSentei = CLngSafty(cmdQhiBu.Tag)

        Else
            '既に何かが選定されている時
            If basFanPlanning.gintHinbanSw = 0 Then


                intSentei = CLngSafty(frmMain.flexSelect.Item(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_DuctSw))


            End If

            '既に何かが選定されている時
            If basFanPlanning.gintHinbanSw = 1 Then


                intSentei = CLngSafty(frmMain.flexOther.Item(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_DuctSw))


            End If
        End If

        ' Any value below 10 falls back to 10001000. For example, an empty Tag and a grid cell of
        ' 0 give 10001000.
        If intSentei < 10 Then intSentei = 10001000

        ' The Tag keeps the code, so the next click takes the nonzero-Tag branch and reuses it.
        cmdQhiBu.Tag = intSentei

        ' ShowDialog blocks until frmQhiDuct closes, and only then is the form disposed.
        frmQhiDuct.ShowDialog()

        frmQhiDuct.Dispose()

    End Sub

End Class
