' Checks whether a duct intake part exists for a given duct type code and diameter, setting an
' error message when it does not. It first reads a flag column name from tblHinGroupName_ACHRate
' for the current plan group, then decides from the type code whether a lookup is needed at all.
' If one is, it queries tblDuctHin for the type and size, filtered on that flag column when one
' was found. When no part number comes back it builds a message from the type's display name, and
' the Boolean result is simply whether that message is empty.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module basPqPrintSpline
    ''' ---------------------------------------------------------------------------------------
    ''' <summary>
    '''     外装品：ダクトインテーク選択用サブ ( Hin_Auto で呼び出している )</summary>
    ''' <param name="strSyu">
    '''     (I  ) : ダクトの種類</param>
    ''' <param name="sngDsize">
    '''     (I  ) : ダクトのサイズ</param>
    ''' <param name="strMsg">
    '''     (I/O) : エラーメッセージ</param>
    ''' <returns>
    '''     False - ダクトの種類と口径の組み合わせが存在しない
    '''     True  - ダクトの種類と口径が存在する</returns>
    ''' <remarks></remarks>
    ''' ---------------------------------------------------------------------------------------
    Public Function chkDuctHin(strSyu As String, sngDsize As Single, ByRef strMsg As String) As Boolean
        Dim i As Short
        Dim j As Short
        Dim intRet As Short
        Dim strACHRate As String
        Dim strHin As String
        Dim strFigureName As String
        Dim strARY() As String

        ' The default is False, but every path reaches the final check on strMsg, which overwrites
        ' this value.
        chkDuctHin = False

        j = 0
        strHin = ""
        strFigureName = ""
        i = 0
        strACHRate = ""

        'ACHによるフラグ検索
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        ' The group number is concatenated straight into the SQL, and RecNo ordering decides which
        ' row counts as the first one.
        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate " & _
                  " WHERE GroupNo=" & L_W.PlanGroupNo & " ORDER BY RecNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader

        ' Only the first row's DuctFlg is used. With no rows, strACHRate stays empty and the later
        ' part query runs without any flag filter.
        If gdbRDMstHinAuto.HasRows = False Then
        Else
            Do While gdbRDMstHinAuto.Read()
                strACHRate = gdbRDMstHinAuto.Item("DuctFlg").ToString
                Exit Do
            Loop
        End If
        ' The reader is closed before gcmdMst runs, so the shared reader variable is never left
        ' open.
        gdbRDMstHinAuto.Close()

        ' Any message passed in by the caller is discarded here, so the returned message describes
        ' only this check.
        strMsg = ""
        j = 0
        ' j = 1 means the combination must be checked against tblDuctHin. The W, X and Z families
        ' set 0, and any code not listed leaves j at 0. In both cases no query runs and the
        ' function returns True; for example "D31", "X0" or "Z0" are accepted unchecked.
        Select Case strSyu
            Case "D0", "D1", "D2"
                j = 1
            Case "D3"
                j = 1
            Case "D4"
                j = 1
            Case "D5", "D6", "D7", "D8", "D9", "D10", "D11", "D12", "D13", "D14", "D15"
                j = 1
            Case "N0", "N1", "N2"
                j = 1
            Case "N3"
                j = 1
            Case "N4"
                j = 1
            Case "N5", "N6", "N7", "N8", "N9", "N10", "N11", "N12", "N13", "N14", "N15"
                j = 1
            Case "H1"
                j = 1
            Case "F0", "F1"
                j = 1
            Case "F2"
                j = 1
            Case "F3"
                j = 1
            Case "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "F13", "F14", "F15"
                j = 1
            Case "S0", "S1"
                j = 1
            Case "H0", "H2", "H3", "H4", "H5", "H6", "H7", "H8", "H9", "H10", "H11", "H12", "H13", "H14", "H15"
                j = 1
            Case "S2", "S3", "S4", "S5", "S6", "S7", "S8", "S9", "S10", "S11", "S12", "S13", "S14", "S15"
                j = 1
            Case "W0", "W1", "W2", "W3", "W4", "W5", "W6", "W7", "W8", "W9", "W10", "W11", "W12", "W13", "W14", "W15"
                j = 0
            Case "X2", "X3", "X4", "X5", "X6", "X7", "X8", "X9", "X10", "X11", "X12", "X13", "X14", "X15"
                j = 0
            Case "Z1", "Z2", "Z3", "Z4", "Z5", "Z6", "Z7", "Z8", "Z9", "Z10", "Z11", "Z12", "Z13", "Z14", "Z15"
                j = 0
            Case "D16", "D17", "D18", "D19", "D20", "D21", "D22", "D23", "D24", "D25", "D26", "D27", "D28", "D29", "D30"
                j = 1
            Case "N16", "N17", "N18", "N19", "N20", "N21", "N22", "N23", "N24", "N25", "N26", "N27", "N28", "N29", "N30"
                j = 1
            Case "N31", "N32", "N33", "N34", "N35", "N36", "N37", "N38", "N39", "N40", "N41", "N42", "N43", "N44", "N45", "N46", "N47", "N48", "N49", "N50"
                j = 1
            Case "H16", "H17", "H18", "H19", "H20", "H21", "H22", "H23", "H24", "H25", "H26", "H27", "H28", "H29", "H30"
                j = 1
            Case "F16", "F17", "F18", "F19", "F20", "F21", "F22", "F23", "F24", "F25", "F26", "F27", "F28", "F29", "F30"
                j = 1
            Case "S16", "S17", "S18", "S19", "S20", "S21", "S22", "S23", "S24", "S25", "S26", "S27", "S28", "S29", "S30"
                j = 1
            Case "W16", "W17", "W18", "W19", "W20", "W21", "W22", "W23", "W24", "W25", "W26", "W27", "W28", "W29", "W30"
                j = 0
            Case "X16", "X17", "X18", "X19", "X20", "X21", "X22", "X23", "X24", "X25", "X26", "X27", "X28", "X29", "X30"
                j = 0
            Case "Z16", "Z17", "Z18", "Z19", "Z20", "Z21", "Z22", "Z23", "Z24", "Z25", "Z26", "Z27", "Z28", "Z29", "Z30"
                j = 0
        End Select


        ' With j = 0 the message stays empty from the reset above, so the result is True.
        If j = 1 Then
            'ダクトインテーク
            strHin = ""
            ' gcmdMst is shared, so parameters are cleared before binding to keep leftovers from
            ' earlier calls off the single "?" placeholder.
            gcmdMst.Parameters.Clear()
            ' The size is concatenated directly, so 100 gives "Code=100". strACHRate is used as a
            ' column name, adding "AND <column>=1" so that only rows flagged for this plan group
            ' match.
            gcmdMst.CommandText = "select * from tblDuctHin WHERE Syu=?" & _
                      " AND Code=" & sngDsize & If(strACHRate <> "", " AND " & strACHRate & "=1", "") & " Order by Syu,Code"
            gcmdMst.Parameters.AddWithValue("@Syu", strSyu)
            gdbRDMst = gcmdMst.ExecuteReader
            ' Clearing again after ExecuteReader leaves the shared command with no parameters for
            ' the next user.
            gcmdMst.Parameters.Clear()
            ' Only the first row's Hinban is taken. A row whose Hinban is empty is treated the
            ' same as no row at all.
            Do While gdbRDMst.Read
                strHin = gdbRDMst.Item("Hinban").ToString
                Exit Do
            Loop
            gdbRDMst.Close()
            ' An empty part number triggers the error message; a found one leaves strMsg empty and
            ' yields True.
            If strHin = "" Then
                Select Case strSyu
                    Case "D0" : strFigureName = "断熱ﾁｭｰﾌﾞ(FY)"
                    Case "D1" : strFigureName = "断熱ﾁｭｰﾌﾞ(VB)"
                    Case "D2" : strFigureName = "抗菌・消臭断熱チューブ(VB)" '2014/05/07追加
                    Case "D3" : strFigureName = "換気保湿(AD)"
                    Case "D4" : strFigureName = "気調QQ(AD)"
                    Case "D5", "D6", "D7", "D8", "D9", "D10", "D11", "D12", "D13", "D14", "D15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "N0" : strFigureName = "不燃ﾁｭｰﾌﾞ(FY)"
                    Case "N1" : strFigureName = "不燃ﾁｭｰﾌﾞ(VB)"
                    Case "N2" : strFigureName = "不燃チューブ・径小タイプ(VB)"
                    Case "N3" : strFigureName = "消音断熱(AD)"
                    Case "N4" : strFigureName = "高断熱耐湿(AD)"
                    Case "N5", "N6", "N7", "N8", "N9", "N10", "N11", "N12", "N13", "N14", "N15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "H1" : strFigureName = "高断熱ﾁｭｰﾌﾞ(VB)"
                    Case "F0" : strFigureName = "ﾌﾚｷﾁｭｰﾌﾞ(FY)"
                    Case "F1" : strFigureName = "ﾌﾚｷﾁｭｰﾌﾞ(VB)" ' 2015/10/06追加
                    Case "F2" : strFigureName = "非断熱換気(AD)"
                    Case "F3" : strFigureName = "アルミラミネート(AD)" '2015/10/02修正
                    Case "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "F13", "F14", "F15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "S0" : strFigureName = "消音ﾀﾞｸﾄ(FY)"
                    Case "S1" : strFigureName = "消音ﾀﾞｸﾄ(VB)"
                    Case "H0", "H2", "H3", "H4", "H5", "H6", "H7", "H8", "H9", "H10", "H11", "H12", "H13", "H14", "H15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "S2", "S3", "S4", "S5", "S6", "S7", "S8", "S9", "S10", "S11", "S12", "S13", "S14", "S15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "W0", "W1", "W2", "W3", "W4", "W5", "W6", "W7", "W8", "W9", "W10", "W11", "W12", "W13", "W14", "W15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "X2", "X3", "X4", "X5", "X6", "X7", "X8", "X9", "X10", "X11", "X12", "X13", "X14", "X15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "Z1", "Z2", "Z3", "Z4", "Z5", "Z6", "Z7", "Z8", "Z9", "Z10", "Z11", "Z12", "Z13", "Z14", "Z15"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "D16", "D17", "D18", "D19", "D20", "D21", "D22", "D23", "D24", "D25", "D26", "D27", "D28", "D29", "D30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "N16", "N17", "N18", "N19", "N20", "N21", "N22", "N23", "N24", "N25", "N26", "N27", "N28", "N29", "N30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "N31", "N32", "N33", "N34", "N35", "N36", "N37", "N38", "N39", "N40", "N41", "N42", "N43", "N44", "N45", "N46", "N47", "N48", "N49", "N50"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "H16", "H17", "H18", "H19", "H20", "H21", "H22", "H23", "H24", "H25", "H26", "H27", "H28", "H29", "H30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "F16", "F17", "F18", "F19", "F20", "F21", "F22", "F23", "F24", "F25", "F26", "F27", "F28", "F29", "F30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "S16", "S17", "S18", "S19", "S20", "S21", "S22", "S23", "S24", "S25", "S26", "S27", "S28", "S29", "S30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "W16", "W17", "W18", "W19", "W20", "W21", "W22", "W23", "W24", "W25", "W26", "W27", "W28", "W29", "W30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "X16", "X17", "X18", "X19", "X20", "X21", "X22", "X23", "X24", "X25", "X26", "X27", "X28", "X29", "X30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                    Case "Z16", "Z17", "Z18", "Z19", "Z20", "Z21", "Z22", "Z23", "Z24", "Z25", "Z26", "Z27", "Z28", "Z29", "Z30"
                        strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                End Select
                ' The display name used in the message comes from the DuctSyu code-to-name lookup
                ' for strSyu.
                strFigureName = SetCodeFiguretoName("DuctSyu", strSyu)
                ' strARY starts as an empty array so that SplitStringByDelimiter has a valid array
                ' to fill through its ByRef argument.
                strARY = New String() {}
                ' Only the first element that the helper places in strARY for the "(現地手配品)" marker
                ' is kept. strARY(0) would fail if the helper left the array empty. intRet is not
                ' consulted.
                intRet = SplitStringByDelimiter(strFigureName, strARY, "(現地手配品)")
                strFigureName = strARY(0)
                ' The message combines the diameter, the type name and a request to change the
                ' duct type. For example, a size of 150 yields "φ150 の <name> はありません。" followed by
                ' a new line and that request.
                strMsg = "φ" & sngDsize & " の " & strFigureName & " はありません。" & vbCrLf & _
                         "ダクトの種類を変更してください。"
            End If
        End If

        ' The Boolean result is derived only from whether strMsg is empty, so callers can rely on
        ' the two always agreeing.
        If strMsg <> "" Then
            chkDuctHin = False
        Else
            chkDuctHin = True
        End If
    End Function
End Module
