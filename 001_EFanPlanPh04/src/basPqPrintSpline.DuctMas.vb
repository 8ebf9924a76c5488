' Looks up a duct's coefficient λ and fixed value P in the tbl_duct master table by duct type code
' and size. The type code is either used as is or translated through SetCodeFiguretoCode2, then
' bound into a query run on the shared gcmdMst command, whose reader is kept in the shared
' gdbRDMst. Both outputs are reset to 0 first, so the caller gets 0 for anything not found. The
' command's parameters are cleared before and after the query and the reader is closed, leaving
' both shared objects ready for the next caller.
Partial Module basPqPrintSpline
    ''' <summary>
    ''' sngP and sngMas are outputs only, and their incoming values are discarded. sngDsize is
    ''' passed ByVal, so forcing it to 0.9 below does not change the caller's value.
    ''' </summary>
    Public Sub GetDuctMas(ByVal strSyu As String, ByVal sngDsize As Single, ByRef sngP As Single, ByRef sngMas As Single)

        Dim sPath As String = ""
        Dim sWhere As String = ""
        '固定値P変数クリア
        sngP = 0
        '係数λクリア
        sngMas = 0
        Dim strSyu3 As String = ""
        '旧コードを新コード名にする
        Select Case strSyu
            Case "D0", "D1", "D2"
                strSyu3 = strSyu
            Case "D3"
                strSyu3 = strSyu
            Case "D4"
                strSyu3 = strSyu
            Case "D5", "D6", "D7", "D8", "D9", "D10", "D11", "D12", "D13", "D14", "D15"
                strSyu3 = strSyu
            Case "N0"
                strSyu3 = strSyu
            Case "N1"
                strSyu3 = strSyu
            Case "N2"
                strSyu3 = strSyu
            Case "N3"
                strSyu3 = strSyu
            Case "N4"
                strSyu3 = strSyu
            Case "N5", "N6", "N7", "N8", "N9", "N10", "N11", "N12", "N13", "N14", "N15"
                strSyu3 = strSyu
            Case "H1"
                strSyu3 = strSyu
            Case "F0", "F1"
                strSyu3 = strSyu
            Case "F2"
                strSyu3 = strSyu
            Case "F3"
                strSyu3 = strSyu
            Case "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "F13", "F14", "F15"
                strSyu3 = strSyu
            Case "S0", "S1"
                strSyu3 = strSyu
            Case "X0"
                strSyu3 = strSyu
            Case "Y0"
                strSyu3 = strSyu
            Case "Z0"
                strSyu3 = strSyu
            Case "X1"
                strSyu3 = strSyu
            Case "H0", "H2", "H3", "H4", "H5", "H6", "H7", "H8", "H9", "H10", "H11", "H12", "H13", "H14", "H15"
                strSyu3 = strSyu
            Case "S2", "S3"
                strSyu3 = strSyu
            Case "S4", "S5", "S6", "S7", "S8", "S9", "S10", "S11", "S12", "S13", "S14", "S15"
                strSyu3 = strSyu
            Case "W0", "W1"
                strSyu3 = strSyu
            Case "W2", "W3", "W4", "W5", "W6", "W7", "W8", "W9", "W10", "W11", "W12", "W13", "W14", "W15"
                strSyu3 = strSyu
            Case "X2", "X3"
                strSyu3 = strSyu
            Case "X4", "X5", "X6", "X7", "X8", "X9", "X10", "X11", "X12", "X13", "X14", "X15"
                strSyu3 = strSyu
            Case "Z1", "Z2"
                strSyu3 = strSyu
            Case "Z3", "Z4", "Z5", "Z6", "Z7", "Z8", "Z9", "Z10", "Z11", "Z12", "Z13", "Z14", "Z15"
                strSyu3 = strSyu
            Case "D16", "D17"
                strSyu3 = strSyu
            Case "D18", "D19", "D20", "D21", "D22", "D23", "D24", "D25", "D26", "D27", "D28", "D29", "D30"
                strSyu3 = strSyu
            Case "N16", "N17"
                strSyu3 = strSyu
            Case "N18", "N19", "N20", "N21", "N22", "N23", "N24", "N25", "N26", "N27", "N28", "N29", "N30"
                strSyu3 = strSyu
            Case "N31", "N32"
                strSyu3 = strSyu
            Case "N33", "N34", "N35", "N36", "N37", "N38", "N39", "N40", "N41", "N42", "N43", "N44", "N45", "N46", "N47", "N48", "N49", "N50"
                strSyu3 = strSyu
            Case "H16", "H17"
                strSyu3 = strSyu
            Case "H18", "H19", "H20", "H21", "H22", "H23", "H24", "H25", "H26", "H27", "H28", "H29", "H30"
                strSyu3 = strSyu
            Case "F16", "F17"
                strSyu3 = strSyu
            Case "F18", "F19", "F20", "F21", "F22", "F23", "F24", "F25", "F26", "F27", "F28", "F29", "F30"
                strSyu3 = strSyu
            Case "S16", "S17"
                strSyu3 = strSyu
            Case "S18", "S19", "S20", "S21", "S22", "S23", "S24", "S25", "S26", "S27", "S28", "S29", "S30"
                strSyu3 = strSyu
            Case "W16", "W17"
                strSyu3 = strSyu
            Case "W18", "W19", "W20", "W21", "W22", "W23", "W24", "W25", "W26", "W27", "W28", "W29", "W30"
                strSyu3 = strSyu
            Case "X16", "X17"
                strSyu3 = strSyu
            Case "X18", "X19", "X20", "X21", "X22", "X23", "X24", "X25", "X26", "X27", "X28", "X29", "X30"
                strSyu3 = strSyu
            Case "Z16", "Z17"
                strSyu3 = strSyu
            Case "Z18", "Z19", "Z20", "Z21", "Z22", "Z23", "Z24", "Z25", "Z26", "Z27", "Z28", "Z29", "Z30"
                strSyu3 = strSyu
            Case "A0", "A1"
                strSyu3 = strSyu
            ' Unlisted codes are looked up first under the "DuctSyu_S" path and, if that gives an
            ' empty string, under "DuctSyu". If both are empty, the query below runs with an empty
            ' Syu.
            Case Else
                sPath = "DuctSyu_S"
                strSyu3 = SetCodeFiguretoCode2(sPath, strSyu)
                ' A Nothing string also compares equal to "" in VB, so a Nothing result triggers
                ' the fallback too.
                If strSyu3 = "" Then
                    sPath = "DuctSyu"
                    strSyu3 = SetCodeFiguretoCode2(sPath, strSyu)
                End If

        End Select
        ' Codes A0 and A1 ignore the size passed in and are always looked up at size 0.9.
        If strSyu3 = "A0" Or strSyu3 = "A1" Then
            sngDsize = 0.9
        End If

        ' The size is scaled by 1000 and written straight into the SQL text, so 0.9 becomes
        ' duct=900. Only Syu is bound, through the ? placeholder.
        gcmdMst.CommandText = "select * from tbl_duct " _
            & "WHERE Syu=?" _
            & " AND duct=" & sngDsize * 1000 _
            & " Order by Syu,duct"
        ' Clearing first drops any parameters left on the shared command, so the single positional
        ' ? lines up with exactly one value.
        gcmdMst.Parameters.Clear()
        ' If() substitutes "" when the mapped code is Nothing, so the bound value is never
        ' Nothing.
        gcmdMst.Parameters.AddWithValue("@Syu", If(strSyu3, ""))
        gdbRDMst = gcmdMst.ExecuteReader
        '該当データがなければ 0 を返す
        If gdbRDMst.HasRows = False Then
        Else
            ' Only the first row in Syu,duct order is used, and any further matching rows are
            ' ignored.
            If gdbRDMst.Read Then
                ' A null lambda leaves sngMas at 0.
                If IsDBNull(gdbRDMst("lambda")) = False Then
                    sngMas = gdbRDMst("lambda")
                End If

                ' P comes from the first of zeta3, zeta1 and zeta2 that is not 999. If all three
                ' are 999, sngP stays 0. For example, zeta3=999 and zeta1=0.5 give sngP=0.5. When
                ' zeta3 is null, zeta1 and zeta2 are not checked at all.
                If IsDBNull(gdbRDMst("zeta3")) = False Then
                    If gdbRDMst("zeta3") <> 999 Then
                        sngP = gdbRDMst("zeta3")
                    ElseIf gdbRDMst("zeta1") <> 999 Then
                        sngP = gdbRDMst("zeta1")
                    ElseIf gdbRDMst("zeta2") <> 999 Then
                        sngP = gdbRDMst("zeta2")
                    End If
                End If
            End If
        End If

        ' The shared reader is closed both when no row matched and when a row was read.
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

    End Sub
End Module
