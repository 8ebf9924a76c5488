' Loads the selected unit's master data and airflow values into the flexHinban grid, fills the
' flexKiki list with body colour variants, resolves a colour name to a colour part code, and opens
' the duct dialog. GetItiran_Rev and cmdColor_Click both run queries through the shared gcmdMst
' command and gdbRDMst reader, and each closes that reader before it returns. GetItiran_Rev writes
' one grid row per selected notch, sets the airflow labels from the current grid row, chooses the
' row that matches the notch picked on the main form, and then calls calNeed. Option Strict Off
' lets grid cells be read and compared without explicit casts.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid
Partial Friend Class frmHinban
	Inherits System.Windows.Forms.Form
	
#Region "Windows フォーム デザイナで生成されたコード "

#End Region 
	
	Private Sub GetItiran_Rev()
		
		Dim intKikiFlg_N As Integer
		Dim lngHDTanka As Long
		Dim intRec, intCnt, i, j, intDaisu, intNotchCnt, intKikiFlg, intSn, intSelNotch As Short
		Dim sglNotch(), sglNotchQ(), sglNotchRasa() As Single
		Dim strNotchSel() As Short
		Dim strHDKikiNM As String
		Dim strHDHinmei As String
		Dim strHD As String
			
		strHD = ""
		''TEST START ADD Create by 2012/1/30
		Dim strKiki() As String = New String() {}
		strHDKikiNM = ""
		''TEST E N D  ADD Create by 2012/1/30
		intSelNotch = 0
		' Keeps the header and one data row. Reading a master record adds a spare third row, which
		' either takes a second notch or is trimmed near the end.
		flexHinban.Rows.Count = 2
		
		strHD = Trim(lblHinbanPN.Text)

        If strHD = "" Then
            strHD = GetMainPN(Trim(lblHinban(0).Text))
        End If
        ' Runs at most twice: first with the main product number, then, if nothing matched and
        ' that number differs from lblHinban(0), with the model number itself.
        Do
            intRec = 0
            Select Case gintHinbanSw
                Case 0  '16種類以外
                    ' Mode 0 only accepts records with Flg_Jouji = 1. Mode 1 accepts any record
                    ' for the number.
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN = " & "'" & strHD & "' AND Flg_Jouji=1 order by MainPN"
                Case 1
                    gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN = " & "'" & strHD & "' order by MainPN"
            End Select


            gdbRDMst = gcmdMst.ExecuteReader

            If gdbRDMst.HasRows = False Then

                If strHD <> Trim(lblHinban(0).Text) Then
                    '室内機本体の紐付けをもっていない場合
                    gdbRDMst.Close()
                    strHD = Trim(lblHinban(0).Text)

                Else
                    Exit Do

                End If

            Else
                '設置条件フラグを取得
                Do While gdbRDMst.Read
                    ' Only the first record is used. The Exit Do below leaves this read loop, and
                    ' the one after it leaves the retry loop.
                    flexHinban.Rows.Count += 1
                    intRec = intRec + 1
                    flexHinban.Item(intRec, 5) = Trim(lblHinban(0).Text)
                    flexHinban.Item(intRec, 6) = 1
                    flexHinban.Item(intRec, 24) = gdbRDMst.Item("KikiFlg_N")
                    flexHinban.Item(intRec, 8) = Trim(lblHinban(1).Text)
                    flexHinban.Item(intRec, 9) = CIntSafty(gdbRDMst.Item("HDNum").ToString)
                    If basKikiBaseSet.mTarKikiBaseFlg.SwType = 1 Then
                        flexHinban.Item(intRec, 11) = gdbRDMst.Item("SWCHinban").ToString
                    Else
                        flexHinban.Item(intRec, 11) = gdbRDMst.Item("SWHinban").ToString
                    End If
                    flexHinban.Item(intRec, 12) = CIntSafty(gdbRDMst.Item("SWNum").ToString)
                    intKikiFlg_N = CInt(gdbRDMst.Item("KikiFlg_N"))
                    Exit Do
                Loop
                Exit Do

            End If
        Loop

        ' If no record matched either number, intKikiFlg_N is still 0 when GetKikiType is called,
        ' and the grid keeps its two rows.
        gdbRDMst.Close()

        intKikiFlg = GetKikiType(intKikiFlg_N)
        mintKikiFlg = intKikiFlg
        intRec = 1
        flexHinban.Item(intRec, 18) = intKikiFlg

        strHDHinmei = ""
        SetHinmeiTanka(Trim(lblHinban(0).Text), lngHDTanka, strHDHinmei)
        strHDKikiNM = strHDHinmei
        flexHinban.Item(intRec, 4) = strHDHinmei
        flexHinban.Item(intRec, 13) = lngHDTanka

        ' Sixteen slots are sized for the lookup, but the loop below scans only indices 0 to 9.
        ReDim sglNotchQ(15)
        ReDim sglNotch(15)
        ReDim sglNotchRasa(15)
        j = 0
        intCnt = 0
        intNotchCnt = 0
        intSn = 0
        ReDim strNotchSel(15)

        ' The notch lookup uses the product-number label when it is set. Otherwise it keeps strHD
        ' from above, which may have fallen back to the model number.
        If Trim(lblHinbanPN.Text) <> "" Then strHD = Trim(lblHinbanPN.Text)
        Get_Q_HinS1New(strHD, Trim(lblHinban(1).Text), sglNotchQ, sglNotch, sglNotchRasa, strNotchSel, intNotchCnt)

        For j = 0 To 9
            If sglNotch(j) <> 0 And strNotchSel(j) = 1 Then
                ' The first selected notch fills row 1. The second copies row 1 into the spare row
                ' 2. Each later notch adds a row and copies the one above it. With notches 2, 5
                ' and 7 selected, rows 1 to 3 get notch numbers 3, 6 and 8.
                If intCnt > 0 Then
                    If intCnt > 1 Then
                        flexHinban.Rows.Count += 1
                    End If
                    intRec = intRec + 1
                    For i = 0 To flexHinban.Cols.Count - 1
                        flexHinban.Item(intRec, i) = flexHinban.Item(intRec - 1, i)
                    Next i
                End If

                If intNotchCnt > 0 Then flexHinban.Item(intRec, 0) = frmMain.cboNotch.Items(j)
                flexHinban.Item(intRec, 1) = sglNotchQ(j)
                ' Column 2 takes the notch value when both Q and Rasa are nonzero. Otherwise it
                ' takes Rasa if optRASA_0 is checked, and Q if not.
                If sglNotchQ(j) <> 0 And sglNotchRasa(j) <> 0 Then
                    flexHinban.Item(intRec, 2) = sglNotch(j)
                ElseIf frmMain.optRASA_0.Checked Then
                    flexHinban.Item(intRec, 2) = sglNotchRasa(j)
                Else
                    flexHinban.Item(intRec, 2) = sglNotchQ(j)
                End If
                flexHinban.Item(intRec, 3) = sglNotchRasa(j)
                flexHinban.Item(intRec, 19) = intNotchCnt
                ' Stores a 1-based notch number, which the row search below compares with the main
                ' form's selection.
                flexHinban.Item(intRec, 20) = j + 1
                intCnt = intCnt + 1
            End If
        Next j

        intDaisu = CIntSafty(lblDaisu.Text)

        If Not IsDBNull(flexHinban.Item(flexHinban.Row, 1)) Then
            ' Labels are scaled by the unit count and read from the grid row current at this
            ' point. For example, 1.25 with 3 units shows "3.75".
            lblQOut.Text = Format(CSngSafty(flexHinban.Item(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0)) * intDaisu, "0.00")
        Else
            lblQOut.Text = CStr(0)
        End If

        If Not IsDBNull(flexHinban.Item(flexHinban.Row, 2)) Then
            If CIntSafty(flexHinban.Item(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_KikiFlg)) = 3 Then
                lblQ.Text = CStr(0)
            Else
                lblQ.Text = Format(CSngSafty(flexHinban.Item(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ)) * intDaisu, "0.00")
            End If
        Else
            lblQ.Text = CStr(0)
        End If

        If Not IsDBNull(flexHinban.Item(flexHinban.Row, 3)) Then
            lblQIn.Text = Format(CSngSafty(flexHinban.Item(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1)) * intDaisu, "0.00")
        Else
            lblQIn.Text = CStr(0)
        End If

        ' An inflow above zero with zero outflow forces the total to zero.
        If CSngSafty(lblQIn.Text) > 0 And CSngSafty(lblQOut.Text) = 0 Then lblQ.Text = CStr(0)

        If flexHinban.Rows.Count > 2 Then
            ' Drops the spare row when it was never filled, for example when only one notch was
            ' selected.
            If Trim(CStr(flexHinban.Item(flexHinban.Rows.Count - 1, 5))) = "" Then flexHinban.Rows.Count = flexHinban.Rows.Count - 1
        End If

        intSelNotch = CIntSafty(frmMain.flexSelect.Item(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_SelectNotch))

        ' Picks a row by position first. The search below then overrides it with the row whose
        ' notch number equals the selection, if such a row exists.
        If intSelNotch > 0 And flexHinban.Rows.Count > intSelNotch Then
            flexHinban.Row = intSelNotch
        ElseIf flexHinban.Rows.Count > 1 Then
            flexHinban.Row = 1
        End If

        For i = 1 To flexHinban.Rows.Count - 1
            If flexHinban.Item(i, 20) = intSelNotch Then
                flexHinban.Row = i
                Exit For
            End If
        Next i

        calNeed()

    End Sub

    ''' <summary>
    ''' Finds the colour code for a colour type by matching the colour combo text against CRName in
    ''' MstHinS7. Both outputs are cleared first. If no name contains the colour, strCRName gets
    ''' back its value from entry and only the name is looked up by type and code.
    ''' </summary>
    Private Sub GetColorName(ByVal strCRType As String, ByRef strCRName As String, ByRef strCRNameS7 As String)
        'strCRType ... 入力 CRType
        'strCRName ... 出力 CRMainPN
        'strCRNameS7 .. 出力 CRName

        Dim cmd As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader

        Dim strColor As String
        Dim strColor_SE() As String = New String() {}
        Dim strCRNameOLD As String

        cmd = New OleDb.OleDbCommand

        cmd.Connection = gcnMstDatabase


        strColor = Trim(cboColor.Text)

        strCRNameOLD = strCRName
        ' Maps the kanji for black to the half-width katakana spelling, so it can match names
        ' stored in that form.
        If strColor = "黒" Then
            strColor = "ﾌﾞﾗｯｸ"
        End If

        ' Keeps only the text before the "系" suffix. For example, "ホワイト系" becomes "ホワイト".
        If strColor.IndexOf("系") > -1 Then
            strColor_SE = strColor.Split("系")
            strColor = strColor_SE(0)
        End If

        strCRName = ""
        strCRNameS7 = ""
        cmd.CommandText = "select * from MstHinS7 WHERE CRType=? Order by CRType"
        cmd.Parameters.AddWithValue("@CRType", If(strCRType, ""))
        rs = cmd.ExecuteReader
        Do While rs.Read

            If Not IsDBNull(rs.Item("CRName")) Then

                ' The first containing match wins. An empty colour text matches the first record
                ' whose name is not null, because IndexOf of an empty string returns 0.
                If rs.Item("CRName").ToString.IndexOf(strColor) > -1 Then
                    strCRName = rs.Item("CRMainPN").ToString

                    strCRNameS7 = rs.Item("CRName").ToString
                    Exit Do
                End If

            End If
        Loop

        rs.Close()

        If strCRName = "" Then
            strCRName = strCRNameOLD
            cmd.CommandText = "select * from MstHinS7 WHERE CRType=? AND CRMainPN=? Order by CRType"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CRType", If(strCRType, ""))
            cmd.Parameters.AddWithValue("@CRMainPN", If(strCRName, ""))
            rs = cmd.ExecuteReader
            Do While rs.Read

                If Not IsDBNull(rs.Item("CRName")) Then

                    strCRNameS7 = rs.Item("CRName").ToString

                End If
                ' Only the first record of the fallback query is read. If there is none,
                ' strCRNameS7 stays empty.
                Exit Do

            Loop
            rs.Close()

        End If

    End Sub

    ''' <summary>
    ''' Opens the body colour list for the current colour type and disables the form's other
    ''' selectors while it is shown.
    ''' </summary>
    Private Sub cmdColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColor.Click

        Dim lHDTanka As Integer
        Dim strRefHinban As String
        Dim z As Short


        cboColor.Enabled = False
        cboShape.Enabled = False
        cboKikiSyu.Enabled = False
        cboLH.Enabled = False
        cboRoomType.Enabled = False
        cboSw.Enabled = False
        cboFYVB.Enabled = False
        cmdApply.Enabled = False
        For z = 0 To 2
            cmdHontai(z).Enabled = False
        Next z
        cmdSentei.Enabled = False
        cmdDuctCalc.Enabled = False

        txtMax.Enabled = False


        fraKiki.Visible = True

        mintSenSw = 4


        flexKiki.Rows.Count = 1

        Dim z2 As Short
        Dim strHDMainPN_New As String

        z2 = 1
        ' Always keeps one blank row after the last filled one. It is removed below if anything
        ' was added; otherwise the list keeps a single empty row.
        flexKiki.Rows.Count = z2 + 1

        strRefHinban = Trim(lblHinbanPN.Text)

        gcmdMst.CommandText = "select * from MstHinS7 WHERE CRType='" & lblCRType.Text & "' ORDER BY CRType,RecNo"
        gdbRDMst = gcmdMst.ExecuteReader

        If gdbRDMst.HasRows = False Then

        Else

            Do While gdbRDMst.Read

                ' Records are ordered by CRType and RecNo, so only repeated names in adjacent rows
                ' are skipped. The first record is compared with the header cell.
                If Trim(CStr(flexKiki.Item(z2 - 1, 2))) = Trim(gdbRDMst.Item("CRName").ToString) Then

                Else

                    flexKiki.SetData(z2, 2, gdbRDMst.Item("CRName").ToString)

                    ' The variant number is the product-number label with the colour code
                    ' appended.
                    strHDMainPN_New = strRefHinban & gdbRDMst.Item("CRMainPN").ToString

                    flexKiki.Item(z2, 4) = strHDMainPN_New

                    lHDTanka = GetTanka(strHDMainPN_New)
                    ' For example, 1234567 is shown as "1,234,567".
                    flexKiki.Item(z2, 6) = Format(lHDTanka, "###,##0")
                    z2 = z2 + 1
                    flexKiki.Rows.Count = z2 + 1

                End If

            Loop

        End If

        gdbRDMst.Close()

        ' Of columns 0 to 10, only the name in 2 and the price in 6 stay visible.
        flexKiki.Cols.Item(1).WidthDisplay = 0
        For z = 4 To 5
            flexKiki.Cols.Item(z).WidthDisplay = 0
        Next z
        For z = 7 To 10
            flexKiki.Cols.Item(z).WidthDisplay = 0
        Next z
        flexKiki.Cols.Item(3).WidthDisplay = 0
        flexKiki.Cols.Item(0).WidthDisplay = 0

        ' Selects the whole first row and runs the list's click handler as if the user had clicked
        ' it.
        If z2 > 1 Then
            flexKiki.Rows.Count = flexKiki.Rows.Count - 1

            flexKiki.Row = 1

            flexKiki.RowSel = 1
            flexKiki.Col = 0
            'UPGRADE_ISSUE: LinkItem プロパティは、アップグレードされていません。
            flexKiki.ColSel = flexKiki.Cols.Count - 1

            flexKiki.Focus()
            Call flexKiki_ClickEvent(flexKiki, New System.EventArgs())

        End If

        flexKiki.Item(0, 2) = "本体色"

    End Sub
    Private Sub cmdDuctSyu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDuctSyu.Click

        ' ShowDialog blocks until the dialog closes, and the form is disposed right after.
        frmDuctSyu.ShowDialog()

        frmDuctSyu.Dispose()

    End Sub
    
End Class
