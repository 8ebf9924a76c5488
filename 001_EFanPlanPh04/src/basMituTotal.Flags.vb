' Decides whether the current plan has hand-entered data, looks up per-part flags in the master
' tables, and fills a grid with the plan's PAC units. Every query here runs on the shared global
' commands and readers (gcmd/gdbRD, gcmdMst/gdbRDMst, or a local command on
' gcnDatabase/gcnMstDatabase). Each reader is closed before the next query starts. GetPACKeitou
' builds its grid in several passes: it adds the rows first, then fills their columns by key, then
' sorts and renumbers them.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Partial Module basMituTotal

    '入力チェック
    Public Function IsHandInData() As Short
        Dim flgWrk As Short

        flgWrk = 0

        If L_W.PlanNo < 50 Then
            '備材データ有無
            gcmd.CommandText = "SELECT * FROM tblBuzai WHERE Syu=101 or Syu=102 or Out_Flg=1 " & "ORDER BY RoomID"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = True Then
                Do Until gdbRD.Read() = False
                    If CIntSafty(gdbRD.Item("Syu").ToString) <> 2 Then
                        flgWrk = 1
                        Exit Do
                    End If
                Loop
            End If
            gdbRD.Close()
        Else
            gcmd.CommandText = "SELECT * FROM tblBuzaiK WHERE Syu=101 or Syu=102 or Out_Flg=1 " & "ORDER BY RoomID"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = True Then
                Do Until gdbRD.Read() = False
                    If CIntSafty(gdbRD.Item("RoomID").ToString) >= 400 And CIntSafty(gdbRD.Item("RoomID").ToString) < 500 Then
                        flgWrk = 1
                        Exit Do
                    End If
                    If CIntSafty(gdbRD.Item("RoomID").ToString) < 300 Then
                        flgWrk = 1
                        Exit Do
                    End If
                Loop
            End If
            gdbRD.Close()
        End If
        '
        gcmd.CommandText = "SELECT * FROM tblEstimateNew ORDER BY Groop"

        gdbRD = gcmd.ExecuteReader()
        If gdbRD.HasRows = True Then
            Do Until gdbRD.Read() = False
                flgWrk = 1
                Exit Do
            Loop
        End If
        gdbRD.Close()

        IsHandInData = flgWrk

        Exit Function

    End Function

    '入力チェック(ピッチ一括入力)
    Public Function IsHandInDataNon() As Short
        Dim flgWrk As Short

        flgWrk = 0

        If L_W.PlanNo < 50 Then
            gcmd.CommandText = "SELECT * FROM tblBuzai WHERE Out_Flg=1 " & "ORDER BY RoomID"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = True Then
                Do Until gdbRD.Read() = False
                    If CIntSafty(gdbRD.Item("Syu").ToString) <> 2 Then
                        flgWrk = 1
                        Exit Do
                    End If
                Loop
            End If
            gdbRD.Close()
        Else
            gcmd.CommandText = "SELECT * FROM tblBuzaiK WHERE Out_Flg=1 " & "ORDER BY RoomID"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = True Then
                Do Until gdbRD.Read() = False
                    If CIntSafty(gdbRD.Item("RoomID").ToString) < 300 Then
                        flgWrk = 1
                        Exit Do
                    End If
                Loop
            End If
            gdbRD.Close()
        End If
        '
        IsHandInDataNon = flgWrk

        Exit Function

    End Function

    'SizeWH取得
    Private Sub getDuctA1SizeWH(ByVal intDuctA1BuzaiID As Short, ByRef intSizeW As Short, ByRef intSizeL As Short)
        Dim cmdMst As OleDb.OleDbCommand
        Dim rdMst As OleDb.OleDbDataReader
        Dim strDat(-1) As String
        Dim c As Short

        cmdMst = New OleDb.OleDbCommand
        cmdMst.Connection = gcnDatabase

        cmdMst.CommandText = "select * from tblZukeiD WHERE ZumenType = 0 AND ZukeiType='zktBezier'"

        rdMst = cmdMst.ExecuteReader()
        Do Until rdMst.Read() = False

            ' A record with fewer than 12 fields is skipped, because indexes 6, 9 and 10 would not
            ' all exist.
            c = SplitStringByDelimiter(rdMst.Item("Strings"), strDat, ",")
            If c >= 12 Then
                If CIntSafty(strDat(6)) = intDuctA1BuzaiID Then
                    intSizeW = CIntSafty(strDat(9))
                    intSizeL = CIntSafty(strDat(10))
                    Exit Do
                End If
            End If

        Loop
        rdMst.Close()

    End Sub

    '見積工事
    Private Function getEstimateFlg(ByVal strHinban As String) As Short
        Dim cmdMst As OleDb.OleDbCommand
        Dim rdMst As OleDb.OleDbDataReader

        Dim intReturn As Short
        Dim intReturn2 As Short

        'KikiFlg_N
        Dim KikiFlg_N As Integer
        KikiFlg_N = GetKikiFlg_N(strHinban)

        intReturn = 0

        cmdMst = New OleDb.OleDbCommand
        cmdMst.Connection = gcnMstDatabase

        intReturn2 = 0
        cmdMst.CommandText = "select * from tblKikiFlg WHERE KikiFlg_N = " & KikiFlg_N & " order by KikiFlg_N"

        rdMst = cmdMst.ExecuteReader()
        If rdMst.HasRows <> True Then
        Else
            Do Until rdMst.Read() = False
                intReturn = CIntSafty(rdMst.Item("flg_Estimate").ToString)
                Exit Do
            Loop
        End If
        rdMst.Close()

        getEstimateFlg = intReturn
    End Function

    '単価チェックフラグ取得
    Private Function GetPriceCheckFlg(ByVal strDuctSyu As String, ByVal intDsize As Short) As Short
        Dim strDuctSyu2() As String
        Dim cmdMst As OleDb.OleDbCommand
        Dim rdMst As OleDb.OleDbDataReader

        Dim intReturn As Short
        Dim intReturn2 As Short

        intReturn = 0

        strDuctSyu2 = {}
        Dim p As String
        p = ""
        p = strDuctSyu
        strDuctSyu2 = p.Split("-")

        cmdMst = New OleDb.OleDbCommand
        cmdMst.Connection = gcnMstDatabase

        intReturn2 = 0
        cmdMst.CommandText = "select * from tbl_duct WHERE Syu = ? order by Syu"
        ' OleDb binds ? placeholders by position, so the "@Syu" name has no effect on the match.
        cmdMst.Parameters.AddWithValue("@Syu", strDuctSyu2(0))

        rdMst = cmdMst.ExecuteReader()
        If rdMst.HasRows <> True Then
        Else
            Do Until rdMst.Read() = False
                If intDsize = CIntSafty(rdMst.Item("duct").ToString) Then
                    intReturn = CIntSafty(rdMst.Item("PriceCheck").ToString)
                    Exit Do
                End If
            Loop
        End If
        rdMst.Close()

        GetPriceCheckFlg = intReturn
    End Function

    'PAC系統セット
    Public Function GetPACKeitou(ByRef objTarget As C1FlexGrid) As Boolean
        Dim i As Short
        Dim lstindex As Short
        Dim strKikiFlg As String = ""
        Dim intKikiFlg_N As Integer
        Dim intFloorId As Short
        Dim intGroopNo As Short

        Dim intBuzaiId As Short
        Dim intHontID As Short

        Dim uSortFlags As SortFlags

        Dim strFloors() As String

        lstindex = 0
        intKikiFlg_N = 0
        intFloorId = 0
        intGroopNo = 0
        intBuzaiId = 0

        GetPACKeitou = False

        ' Nine floor names are copied from L_W, so FloorID 1 shows Floor_1 and FloorID 9 shows
        ' Floor_9.
        ReDim strFloors(9)
        strFloors(0) = L_W.Floor_1
        strFloors(1) = L_W.Floor_2
        strFloors(2) = L_W.Floor_3
        strFloors(3) = L_W.Floor_4
        strFloors(4) = L_W.Floor_5
        strFloors(5) = L_W.Floor_6
        strFloors(6) = L_W.Floor_7
        strFloors(7) = L_W.Floor_8
        strFloors(8) = L_W.Floor_9

        ' Truncates the grid to its header row before rebuilding it.
        objTarget.Rows.Count = 1

        gcmd.CommandText = "select * from tblHinbanK order by FloorID,KikiType,Hinban,GroopNo"
        gdbRD = gcmd.ExecuteReader()
        If gdbRD.HasRows = True Then
            Do Until gdbRD.Read() = False

                strKikiFlg = Trim(gdbRD.Item("Hinban").ToString())
                intKikiFlg_N = GetKikiFlg_N(strKikiFlg)
                intFloorId = CIntSafty(gdbRD.Item("FloorID").ToString)
                intGroopNo = CIntSafty(gdbRD.Item("GroopNo").ToString)
                ' Only units whose KikiFlg_N passes IsPAC get a row. BuzaiID, KeitouNo, RoomName
                ' and Kousu start empty or 0 and are filled by the passes below.
                If IsPAC(intKikiFlg_N) = 1 Then
                    objTarget.Rows.Count = objTarget.Rows.Count + 1
                    lstindex = objTarget.Rows.Count - 1

                    objTarget(lstindex, PACKeitouIndex.Num) = lstindex
                    objTarget(lstindex, PACKeitouIndex.Floor) = strFloors(intFloorId - 1)
                    objTarget(lstindex, PACKeitouIndex.RoomName) = ""
                    objTarget(lstindex, PACKeitouIndex.KeitouNo) = ""
                    objTarget(lstindex, PACKeitouIndex.Hinban) = strKikiFlg
                    objTarget(lstindex, PACKeitouIndex.KikiName) = Trim(gdbRD.Item("KikiName").ToString())
                    objTarget(lstindex, PACKeitouIndex.KikiFlg) = intKikiFlg_N
                    objTarget(lstindex, PACKeitouIndex.GroopNo) = intGroopNo
                    objTarget(lstindex, PACKeitouIndex.BuzaiID) = 0
                    objTarget(lstindex, PACKeitouIndex.FloorID) = intFloorId
                    ' tblHinbanK has no HontID column; its GroopNo is the HontID of the unit's
                    ' tblHinbanD and tblBuzaiD rows (basFigure updates tblHinbanK by GroopNo=HontID).
                    objTarget(lstindex, PACKeitouIndex.HontID) = intGroopNo
                    ' Syoukei starts at 999 and keeps that value unless the tblPAC_Order pass
                    ' below finds a row on the same floor.
                    objTarget(lstindex, PACKeitouIndex.Syoukei) = 999
                    objTarget(lstindex, PACKeitouIndex.Remarks) = ""
                    objTarget(lstindex, PACKeitouIndex.Kousu) = 0
                    objTarget(lstindex, PACKeitouIndex.Hinban2) = strKikiFlg
                End If
            Loop
        End If
        gdbRD.Close()

        ' The first tblHinbanD row for the unit's HontID supplies BuzaiID, and its KeitouNo fills
        ' both the system number and the remarks. If no row exists, BuzaiID stays 0.
        For i = 1 To objTarget.Rows.Count - 1
            intHontID = CIntSafty(objTarget.Item(i, PACKeitouIndex.HontID))
            intBuzaiId = 0
            'get hontid and buzaiid
            gcmd.CommandText = "select * from tblHinbanD  WHERE HontID=" & intHontID & " ORDER BY HontID,BuzaiID"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = True Then
                Do Until gdbRD.Read() = False
                    objTarget.Item(i, PACKeitouIndex.BuzaiID) = CIntSafty(gdbRD.Item("BuzaiID").ToString)

                    objTarget.Item(i, PACKeitouIndex.KeitouNo) = Trim(gdbRD.Item("KeitouNo").ToString())

                    objTarget.Item(i, PACKeitouIndex.Remarks) = Trim(gdbRD.Item("KeitouNo").ToString())
                    Exit Do
                Loop
            End If
            gdbRD.Close()

            intBuzaiId = CIntSafty(objTarget.Item(i, PACKeitouIndex.BuzaiID))

            ' The room name comes from the first part row with Kigou D or V for the HontID/BuzaiID
            ' pair found just above. This query depends on the previous step having stored
            ' BuzaiID.
            gcmd.CommandText = "select * from tblBuzaiD  WHERE HontID=" & intHontID & " AND BuzaiID=" & intBuzaiId & " AND (Kigou='D' or Kigou='V') ORDER BY HontID,BuzaiID"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = True Then
                Do Until gdbRD.Read() = False
                    objTarget.Item(i, PACKeitouIndex.RoomName) = Trim(gdbRD.Item("RoomName").ToString())
                    Exit Do
                Loop
            End If
            gdbRD.Close()
        Next

        ' Reads the order number from the master database's subtotal table into Kousu, keyed by
        ' the value held in the KikiFlg_N column.
        For i = 1 To objTarget.Rows.Count - 1
            intKikiFlg_N = CLngSafty(objTarget.Item(i, PACKeitouIndex.KikiFlg_N))
            gcmdMst.CommandText = "select * from tbl_PAC_Order_Subtotal  WHERE KikiFlg_N=" & intKikiFlg_N & " ORDER BY KikiFlg_N"
            gdbRDMst = gcmdMst.ExecuteReader()
            If gdbRDMst.HasRows = True Then
                Do Until gdbRDMst.Read() = False
                    objTarget.Item(i, PACKeitouIndex.Kousu) = CIntSafty(gdbRDMst.Item("Order_No").ToString)
                    Exit Do
                Loop
            End If
            gdbRDMst.Close()
        Next

        ' Only the first tblPAC_Order row for the BuzaiID is examined. If that row's FloorID
        ' differs from the grid row's floor, Syoukei keeps its initial value even when a later row
        ' would match.
        For i = 1 To objTarget.Rows.Count - 1
            intHontID = CIntSafty(objTarget.Item(i, PACKeitouIndex.HontID))
            intBuzaiId = CIntSafty(objTarget.Item(i, PACKeitouIndex.BuzaiID))
            gcmd.CommandText = "select * from tblPAC_Order  WHERE BuzaiID=" & intBuzaiId & " ORDER BY HontID,BuzaiID"
            gdbRD = gcmd.ExecuteReader()
            If gdbRD.HasRows = True Then
                Do Until gdbRD.Read() = False
                    intFloorId = CIntSafty(gdbRD.Item("FloorID").ToString)
                    If CIntSafty(objTarget.Item(i, PACKeitouIndex.FloorID)) <> intFloorId Then Exit Do
                    objTarget.Item(i, PACKeitouIndex.Syoukei) = CIntSafty(gdbRD.Item("Order_No").ToString)
                    Exit Do
                Loop
            End If
            gdbRD.Close()
        Next

        ' Sorts the rows by floor, then by part number, ignoring case. The header row stays in
        ' place.
        uSortFlags = SortFlags.Ascending + SortFlags.IgnoreCase
        objTarget.Sort(uSortFlags, PACKeitouIndex.FloorID, PACKeitouIndex.Hinban2)


        ' Sorting reorders the rows, so Num is rewritten as 1..n to match the new order.
        For i = 1 To objTarget.Rows.Count - 1
            objTarget.Item(i, PACKeitouIndex.Num) = i
        Next

        ' Selects the first data row only when at least one PAC unit was added.
        If objTarget.Rows.Count = 1 Then
        Else
            objTarget.Row = 1
        End If

        GetPACKeitou = True

    End Function
End Module
