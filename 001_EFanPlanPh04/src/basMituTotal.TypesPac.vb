' Defines the column-index enums and record structures used by the estimate and PAC code, and the
' module functions that fill C1FlexGrid grids from the master database tables. The table is chosen
' by the global gintKisyuNo: 41 selects the _20 tables and 51 selects the _30 tables; any other
' value yields an empty grid or 0. getPACBuzai_Ini and Get_Kousei run their queries through the
' shared gcmdMst command and gdbRDMst reader, so each call clears the parameters and closes the
' reader before returning. Get_PacTanka_Set reads a rotation value from tblHinbanD, then calls
' Get_PacTanka_Gaiki, which has Get_Kousei fill the main form's flexKousei grid and totals it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports EFanPlanPh04.basMituTotal

Partial Module basMituTotal

    ''' <summary>
    ''' Positions 1 to 8 follow the field order of D_OPT_DATA (Bu_hinban through Syu_Hand), with an
    ''' extra sort-key column at 0 placed in front of them.
    ''' </summary>
    Public Enum BuzaiOutIndex
        Bu_hinbanSort = 0
        Bu_hinban = 1
        keisiki = 2
        tanka = 3
        tankaDef = 4
        daisu = 5
        daisuBak = 6
        Out_Flg = 7
        Syu_Hand = 8
    End Enum

    Public Enum ConnIndex
        BuzaiID_1 = 0
        BuzaiID_2 = 1
        Dsize = 2
        Dlen = 3
        Dpos = 4
        FloorName = 5
        RoomName = 6
        RoomID = 7
        Dsyu = 8
    End Enum

    Public Structure D_C1_DATA
        Public rec_no As String
        Public Keitou As String
        Public kisyu_no As Short
        Public Hinban As String
        Public daisu As Short
        Public tanka As Integer
        Public tankaDef As Integer
        Public keisiki As String
        Public Buzai As Short
        Public furyo As Single
        Public RoomName As String
        Public RoomID As Short
        Public RoomIDSub As Short
        Public FloorID As Short
        Public KikiType As Short
        Public strHontID As String
    End Structure

    Public Structure D_OPT_DATA
        Public Bu_hinban As String
        Public keisiki As String
        Public tanka As Integer
        Public tankaDef As Integer
        Public daisu As Short
        Public daisuBak As Short
        Public Out_Flg As Short
        Public Syu_Hand As Short
    End Structure

    ''' <summary>
    ''' Columns 2 to 9 hold one value per duct size from 300 down to 50, and the dummy column 10
    ''' separates them from the S columns. Each S column sits 9 places after its plain size, so
    ''' mcintlen_300 = 2 pairs with mcintLen_S300 = 11.
    ''' </summary>
    Public Enum DuctLenTextMatrixIndex
        mcintLen_Code = 0
        mcintLen_Name = 1
        mcintlen_300 = 2
        mcintlen_250 = 3
        mcintlen_200 = 4
        mcintlen_150 = 5
        mcintLen_125 = 6
        mcintLen_100 = 7
        mcintLen_75 = 8
        mcintLen_50 = 9
        mcintLen_Dummy = 10
        mcintLen_S300 = 11
        mcintLen_S250 = 12
        mcintLen_S200 = 13
        mcintLen_S150 = 14
        mcintLen_S125 = 15
        mcintLen_S100 = 16
        mcintLen_S75 = 17
        mcintLen_S50 = 18
    End Enum

    ''' <summary>
    ''' Quantity and amount columns come in three adjacent pairs: Dai/Kingaku at 6/7, Dai2/Kingaku2
    ''' at 8/9 and Dai3/Kingaku3 at 10/11.
    ''' </summary>
    Public Enum DuctListTextMatrixIndex
        mcintList_Code = 0
        mcintList_hinban = 1
        mcintList_Hinmei = 2
        mcintList_Tanka = 3
        mcintList_Len = 4
        mcintList_Dpos = 5
        mcintList_Dai = 6
        mcintList_Kingaku = 7
        mcintList_Dai2 = 8
        mcintList_Kingaku2 = 9
        mcintList_Dai3 = 10
        mcintList_Kingaku3 = 11
        mcintList_Flg = 12
    End Enum

    Public Enum Duct_NSIndex
        DuctCode = 0
        Size = 1
        BuzaiID = 2
        Len = 3
    End Enum

    Public Enum HontaiOutIndex
        hinban = 0
        KikiFlg_N = 1
        HontID = 2
        BuzaiID = 3
        KisyuGP = 4
        FloorID = 5
        KikiType = 6
        Hinban_S0 = 7
        GroopNo = 8
        Order_No = 9
        Keitou_No = 10
        Kiki_GP = 11
        Hinban_S1 = 12
    End Enum

    ''' <summary>
    ''' The array fields are declared without bounds, so they stay Nothing until ReDim'd, and that
    ''' must happen before any element is written.
    ''' </summary>
    Public Structure Hyousi_DATA
        Public jouken1 As String
        Public jouken2 As String
        Public nouyy As Short
        Public noumm As Short
        Public noudd As Short
        Public nou_place1 As String
        Public nou_place2 As String
        Public untin1 As String
        Public untin2 As String
        Public yuko_days As Short
        Public bikou() As String
        Public goukei As Decimal
        Public kisyusu As Short
        Public tuikasu As Short
        Public bangou() As Short
        Public hinmei() As String
        Public suryou() As Short
        Public Kingaku() As Integer
        Public Hinban() As String
        Public FloorID() As Short
        Public EstimateFlg() As Short
        Public Plan() As String
        Public RoomIDSub() As String
        Public kisyu_no() As Short
        Public kaisya_cd As String
        Public nouki_flg As Short
        Public ColorCodeName() As String
        Public Font_Style() As Short
    End Structure

    Public Enum PACKeitouIndex
        No = 0
        FloorName = 1
        RoomName = 2
        KeitouName = 3
        Hinban = 4
        Hinmei = 5
        KikiFlg_N = 6
        HontID = 7
        BuzaiID = 8
        FloorID = 9
        Order_No = 10
        KeitouNo = 11
        Kiki_GP = 12
        Hinban_S = 13
        '以下は GetPACKeitou の列名（同じ列は上と同じ値）
        Num = No
        Floor = FloorName
        KikiName = Hinmei
        KikiFlg = KikiFlg_N
        GroopNo = Kiki_GP
        Hinban2 = Hinban_S
        ''' <summary>
        ''' Numbering resumes after Hinban_S = 13, so the three columns used only by GetPACKeitou
        ''' are added after the shared ones rather than reusing their indices.
        ''' </summary>
        Syoukei = 14
        Remarks = 15
        Kousu = 16
    End Enum

End Module

Module basPAC_DATA

    ''' <summary>
    ''' Lists the parts registered for a product number into a 3-column grid: running number, part
    ''' number and count. It returns the number of rows added, which is 0 when nothing matches or
    ''' the model number is unsupported.
    ''' </summary>
    Public Function getPACBuzai_Ini(ByVal strHinban As String, ByRef objTarget As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        Dim shtNo As Short = 0
        Dim intKanmaLen As Short = 0
        Dim shtBufRowNo As Short = 0
        Dim intKanmaNum As Short = 0
        Dim shtkousei As Short = 0

        With objTarget
            ' Shrinking the grid to its header row discards the rows from any earlier call, so the
            ' row numbering starts again at 1.
            .Rows.Count = 1
            .Cols.Count = 3
        End With

        Select Case gintKisyuNo

            Case 41
                gcmdMst.CommandText = "select * from tbl_Buzai_20 WHERE Hinban = ? " & _
                "AND Bu_Flg=1 " & _
                "ORDER BY Hinban,SyuCode,SyuCode2,Bu_Hinban"

            Case 51
                gcmdMst.CommandText = "select * from tbl_Buzai_30 WHERE Hinban = ? " & _
                "AND Bu_Flg=1 " & _
                "ORDER BY Hinban,SyuCode,SyuCode2,Bu_Hinban"

            Case Else
                ' False converts to 0 under Option Strict Off, so callers get the same result as
                ' for a product number with no rows.
                getPACBuzai_Ini = False
                Exit Function
        End Select
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@Hinban", VB.Trim(strHinban))
        gdbRDMst = gcmdMst.ExecuteReader
        ' The parameters are cleared again after ExecuteReader because gcmdMst is shared, and a
        ' parameter left behind would be bound to the next query that reuses it.
        gcmdMst.Parameters.Clear()
        If gdbRDMst.HasRows = False Then
            gdbRDMst.Close()
            getPACBuzai_Ini = 0
            Exit Function
        End If

        Do While gdbRDMst.Read

            ' For model 51, only rows whose SyuCode2 is blank are listed. Rows that carry a
            ' secondary code are skipped, and they do not use up a running number.
            If (gintKisyuNo = 51) Then
                If (VB.Trim(gdbRDMst("SyuCode2").ToString()) = "") Then
                    With objTarget
                        .Rows.Count = .Rows.Count + 1
                        shtBufRowNo = objTarget.Rows.Count - 1
                        shtNo = CShort(shtNo) + 1
                        objTarget.Item(shtBufRowNo, 0) = shtNo
                        objTarget.Item(shtBufRowNo, 1) = gdbRDMst("Bu_Hinban").ToString
                        intKanmaNum = CIntSafty(gdbRDMst("Bu_Num").ToString)
                        ' A count of 0 is stored as 1, so a row with an unusable Bu_Num still
                        ' represents one piece.
                        If intKanmaNum = 0 Then
                            intKanmaNum = 1
                        End If
                        objTarget.Item(shtBufRowNo, 2) = intKanmaNum
                    End With
                End If
            Else

                With objTarget
                    .Rows.Count = .Rows.Count + 1
                    shtBufRowNo = objTarget.Rows.Count - 1
                    shtNo = CShort(shtNo) + 1
                    objTarget.Item(shtBufRowNo, 0) = shtNo
                    objTarget.Item(shtBufRowNo, 1) = gdbRDMst("Bu_Hinban").ToString
                    intKanmaNum = CIntSafty(gdbRDMst("Bu_Num").ToString)
                    If intKanmaNum = 0 Then
                        intKanmaNum = 1
                    End If
                    objTarget.Item(shtBufRowNo, 2) = intKanmaNum
                End With

            End If

        Loop
        gdbRDMst.Close()

        getPACBuzai_Ini = shtNo

    End Function

    ''' <summary>
    ''' Looks up the Name column in the given table for the pair Code1 = strSyu and Code3 = strCode,
    ''' reading the rows in RecNo order. It returns the Name of the first row whose trimmed Code3
    ''' equals strCode. If no row passes that check, it returns the Name of the last row read, or ""
    ''' when the query returns no rows.
    ''' </summary>
    Public Function GetBuzaiCode_Name(ByRef strTableName As String, ByRef strSyu As String, ByRef strCode As String) As String

        Dim cmdDB As OleDbCommand
        Dim rsDB As OleDbDataReader
        Dim strbuf As String = ""


        OpenMstDB()
        cmdDB = New OleDbCommand
        cmdDB.Connection = gcnMstDatabase
        cmdDB.CommandText = "select * from " & strTableName & " " & _
        "WHERE Code1=? " & _
        "AND Code3=? ORDER BY RecNo"
        cmdDB.Parameters.AddWithValue("@Code1", If(strSyu, ""))
        cmdDB.Parameters.AddWithValue("@Code3", If(strCode, ""))
        rsDB = cmdDB.ExecuteReader

        Do While rsDB.Read
            strbuf = VB.Trim(rsDB("Name"))
            ' The database compares Code3 without trimming, so this check requires an exact match
            ' after trimming and ends the loop early once it finds one.
            If VB.Trim(rsDB("Code3")) = strCode Then Exit Do
        Loop
        rsDB.Close()

        Return strbuf

    End Function


    ''' <summary>
    ''' Builds a 5-column component grid for a product number: column 0 category, 1 component
    ''' number, 2 name, 3 unit price, 4 quantity. The grid is filled in two passes, first the rows
    ''' from the tbl_Kousei table and then the name and price for each row.
    ''' </summary>
    Public Sub Get_Kousei(ByRef objTarget As C1.Win.C1FlexGrid.C1FlexGrid, ByRef strHinban As String, ByRef intGaikiFlg As Short, ByVal intMode As Short)
        '------------------------------------------------------
        '   構成アイテム取得
        '   strHinban   :品番
        '   intMode     :
        '               :0=登録
        '               :1=一覧/図面
        '------------------------------------------------------
        Dim shtNo As Short = 0
        Dim intKanmaLen As Short = 0
        Dim shtBufRowNo As Short = 0
        Dim strbuf, strName, strWork As String
        Dim strTableName As String = ""

        strName = ""
        strWork = ""
        strWork = VB.Trim(strHinban)
        Dim shtfalg As Short = 0
        Dim shtKanma As Short = 0
        Dim shtKanmaBuf As Short = 0

        Dim intGaiki As Short = intGaikiFlg

        Dim intTanka As Integer = 0
        Dim intKanmaNum As Short = 0
        Dim intRowCount As Short = 0
        Dim intNum As Short = 0
        Dim intNum1 As Short = 0
        Dim strBuffer As String = ""

        With objTarget
            .Rows.Count = 1
            .Cols.Count = 5
        End With

        ' A blank product number returns with only the header row, so callers that sum the grid
        ' get 0.
        If (VB.Trim(strHinban) = "") Then
            Exit Sub
        End If

        Select Case gintKisyuNo

            Case 41
                gcmdMst.CommandText = "select * from tbl_Kousei_20"
                strTableName = "tbl_Kousei_20"

            Case 51
                gcmdMst.CommandText = "select * from tbl_Kousei_30"
                strTableName = "tbl_Kousei_30"

            Case Else
                Exit Sub

        End Select
        gcmdMst.CommandText = gcmdMst.CommandText & " WHERE Hinban = ?"
        gcmdMst.CommandText = gcmdMst.CommandText & " ORDER BY Hinban,kousei"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("@Hinban", strWork)
        gdbRDMst = gcmdMst.ExecuteReader
        gcmdMst.Parameters.Clear()
        If gdbRDMst.HasRows = False Then
            gdbRDMst.Close()
            Exit Sub
        End If

        Do While gdbRDMst.Read

            shtfalg = 0
            strbuf = gdbRDMst("Flg").ToString
            ' A row whose Flg converts to 0 or less is always kept. Otherwise, intGaikiFlg 0 or 1
            ' keeps only Flg 1, 2 keeps only Flg 2, and 3 keeps only Flg 3; any other intGaikiFlg
            ' keeps every row.
            If (CIntSafty(strbuf) > 0) Then
                Select Case intGaikiFlg
                    Case 0, 1
                        If (CIntSafty(gdbRDMst("Flg").ToString) <> 1) Then
                            shtfalg = 1
                        End If
                    Case 2
                        If (CIntSafty(gdbRDMst("Flg").ToString) <> 2) Then
                            shtfalg = 1
                        End If
                    Case 3
                        If (CIntSafty(gdbRDMst("Flg").ToString) <> 3) Then
                            shtfalg = 1
                        End If
                End Select
            End If

            If shtfalg = 0 Then
                ' Despite its name, intTanka holds the Daisu quantity here, because the loop count
                ' and quantity column are based on it.
                intTanka = CIntSafty(gdbRDMst("Daisu").ToString)
                intKanmaNum = 1
                ' In mode 1, CS and CU components are split into one row per unit. For example, a
                ' CU row with Daisu 3 becomes three rows, each with quantity 1. In mode 0 the same
                ' component stays as a single row with quantity 3.
                If (intMode = 1) Then
                    If (AnsiLeftB(gdbRDMst("Kousei").ToString, 2) = "CS" Or AnsiLeftB(gdbRDMst("Kousei").ToString, 2) = "CU") Then
                        intKanmaNum = intTanka
                    End If
                End If
                ' In mode 1, a CS or CU row with Daisu 0 runs the loop from 1 to 0, so no row is
                ' added for it.
                For intNum1 = 1 To intKanmaNum
                    With objTarget
                        .Rows.Count = .Rows.Count + 1
                        shtNo = CShort(shtNo) + 1
                        ' The category label comes from the first two characters of the component
                        ' number: CS indoor unit, CU outdoor unit, FY main body, anything else
                        ' part.
                        If AnsiLeftB(gdbRDMst("Kousei").ToString, 2) = "CS" Then
                            objTarget.Item(shtNo, 0) = "室内機"
                        ElseIf AnsiLeftB(gdbRDMst("Kousei").ToString, 2) = "CU" Then
                            objTarget.Item(shtNo, 0) = "室外機"
                        ElseIf AnsiLeftB(gdbRDMst("Kousei").ToString, 2) = "FY" Then
                            objTarget.Item(shtNo, 0) = "本体"
                        Else
                            objTarget.Item(shtNo, 0) = "部材"
                        End If

                        objTarget.Item(shtNo, 1) = gdbRDMst("Kousei").ToString
                        If intKanmaNum > 1 Then
                            objTarget.Item(shtNo, 4) = 1
                        Else
                            objTarget.Item(shtNo, 4) = CIntSafty(gdbRDMst("Daisu").ToString)
                        End If
                    End With

                Next

            End If

        Loop
        gdbRDMst.Close()

        intTanka = 0
        strbuf = ""
        ' The second pass runs over every data row after the reader is closed, and SetHinmeiTanka
        ' supplies the name for column 2 and the unit price for column 3.
        For shtNo = 1 To objTarget.Rows.Count - 1
            strName = VB.Trim(objTarget.Item(shtNo, 1))
            SetHinmeiTanka(strName, intTanka, strbuf) '品名及び単価取得
            objTarget.Item(shtNo, 2) = strbuf
            objTarget.Item(shtNo, 3) = intTanka
        Next shtNo

    End Sub

    ''' <summary>
    ''' Returns the summed outdoor-unit component price for a product number, but only when
    ''' IsPAC_Set reports 1 for its KikiFlg_N, the model number is 41 and the unit's rotation is 2
    ''' or more. In every other case it returns 0.
    ''' </summary>
    Public Function Get_PacTanka_Set(ByRef strHinban As String, ByVal intHontID As Short) As Integer
        Dim intTanka As Integer = 0
        Dim shtGaiki As Short
        Dim shtRotation As Short = 0
        Dim rsDB As OleDbDataReader
        Dim cmdDB As OleDbCommand
        Dim Flags As Short
        Dim strbuf As String

        intTanka = 0

        shtGaiki = IsPAC_Set(GetKikiFlg_N(strHinban))

        If (shtGaiki = 1) Then

            Dim intKanmaBUF As Short = 0
            Dim shtCnt As Short = 0
            Dim intKanmaNum As Short = 0

            shtRotation = 0
            intKanmaNum = 0
            shtCnt = 0
            intKanmaBUF = 0
            cmdDB = New OleDbCommand


            cmdDB.Connection = gcnDatabase
            cmdDB.CommandText = "select * from tblHinbanD WHERE HontID=" & intHontID & " ORDER BY BuzaiID"
            rsDB = cmdDB.ExecuteReader

            ' Only the first row, in BuzaiID order, supplies the rotation value; the loop exits
            ' after one read.
            If rsDB.HasRows = True Then
                Do While rsDB.Read
                    strbuf = rsDB("Rotation")
                    shtRotation = CIntSafty(strbuf)
                    Exit Do
                Loop
            End If
            rsDB.Close()

            Flags = gintKisyuNo
            Select Case Flags
                Case 41
                    If shtRotation >= 2 Then
                        ' This call overwrites the contents of the main form's flexKousei grid.
                        ' The rotation is passed as the filter flag, so rotation 2 or 3 keeps only
                        ' components with that Flg, and higher values keep all of them.
                        ' intKanmaNum is still 0, which selects mode 0 with no per-unit split.
                        Dim frmTmp As EFanPlanPh04.frmMain
                        frmTmp = My.Forms.frmMain
                        ' PAC外機構成品番集計
                        intTanka = Get_PacTanka_Gaiki(frmTmp.flexKousei, strHinban, shtRotation, intKanmaNum)
                    End If

                Case 51


            End Select

        End If

        Get_PacTanka_Set = intTanka

    End Function


    ''' <summary>
    ''' Fills objTarget through Get_Kousei and returns the sum of unit price times quantity over
    ''' every row.
    ''' </summary>
    Public Function Get_PacTanka_Gaiki(ByRef objTarget As C1.Win.C1FlexGrid.C1FlexGrid, ByRef strHinban As String, ByRef intGaikiFlg As Short, ByVal intMode As Short) As Integer
        '------------------------------------------------------
        '   構成アイテム取得
        '   strHinban   :品番
        '   intMode     :
        '               :0=登録
        '               :1=一覧/図面
        '------------------------------------------------------
        Dim intKanma As Short = 0
        Dim intKousei As Short = 0
        Dim intHontai As Integer = 0
        Dim intKoseiNum As Short = 0
        Dim intGaikiNum As Integer = 0


        '================================================
        'アイテム構成集計
        '================================================
        Get_Kousei(objTarget, strHinban, intGaikiFlg, intMode)


        '================================================
        '外機アイテム数集計
        '================================================

        For intKoseiNum = 1 To objTarget.Rows.Count - 1 Step 1
            ' For example, rows priced 50000 × 1 and 2000 × 3 give 50000 + 6000 = 56000, and a
            ' grid with only the header row returns 0.
            intHontai = CLngSafty(objTarget.Item(intKoseiNum, 3))
            intKousei = CLngSafty(objTarget.Item(intKoseiNum, 4))
            intGaikiNum = intGaikiNum + (intHontai * intKousei)
        Next
        Get_PacTanka_Gaiki = intGaikiNum

    End Function

    ''' <summary>
    ''' Column positions for the part selection grid, from the running number at 0 through Seisan_Sw
    ''' at 13.
    ''' </summary>
    Public Enum flexBuzai_Index
        No = 0
        SyuCode = 1
        SyuName = 2
        SelectSw = 3
        Bu_Hinban = 4
        Keisiki = 5
        Bu_Num = 6
        Tanka = 7
        Bu_Flg = 8
        SyuCode2 = 9
        TosouChk = 10
        TosouCode = 11
        BuzaiLog_Flg = 12
        Seisan_Sw = 13
    End Enum

End Module
