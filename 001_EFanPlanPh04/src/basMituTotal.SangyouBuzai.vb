' Adds at most one accessory row to tblBuzaiK for a room, taken from tblHinAddEstimate for the
' part's main PN. SangyouBuzaiAdd2 reads the location code from the first tblBukken row and looks
' up candidates for the current plan group in IPflg order. It filters them by slave part number,
' IPflg class and area against that location, then writes the first one that passes. When a group
' above 1 has no candidates, the lookup is repeated once for group 1. gdbRD is closed before
' GetMainPN runs, and the add-on reader is closed before the retry reopens it.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module basMituTotal
    ''' <summary>
    ''' intBuzaiAddNo is a counter shared with the caller; it rises by one only when a row is
    ''' written.
    ''' </summary>
    Function SangyouBuzaiAdd2(ByVal strBuzai As String, ByRef intBuzaiAddNo As Short, ByVal intRoomID As Short) As Boolean
        Dim i As Short
        Dim k As Short
        Dim strFlg As String
        Dim strMainPN As String
        Dim lngBuf1 As Short
        Dim intHaikanBuzaiFlg As Short
        Dim intSettingSumi As Short
        Dim intTsuika As Short
        Dim strArea As String

        intSettingSumi = 0
        intTsuika = 0
        SangyouBuzaiAdd2 = False


        'エリア№が入っている場合は比較（Ｄ級は除く）
        strArea = ""
       
        ' Only the first tblBukken row is read. With no rows lngBuf1 stays 0, which keeps area
        ' codes 20 to 22 and skips 1 to 8, 23 and 24.
        lngBuf1 = 0

        gcmd.CommandText = "select * from tblBukken"
        gdbRD = gcmd.ExecuteReader

        If gdbRD.HasRows = False Then
        Else

            While gdbRD.Read
                strArea = gdbRD("LocationCodeNew").ToString
                lngBuf1 = CIntSafty(strArea)
                Exit While
            End While
        End If
        gdbRD.Close()

        'メインＰＮを取得する
        strMainPN = GetMainPN(strBuzai)

        ' Group 1 reads from the PES connection, and every other group from the SP connection.
        If L_W.PlanGroupNo = 1 Then gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase Else gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase

        intSettingSumi = 0
        intTsuika = 0
        '材料を取得する
        gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE MainPN='" & Replace(strMainPN, "'", "''") & "' AND GroupNo=" & L_W.PlanGroupNo & " ORDER BY IPflg"
' The group 1 fallback sets its query and jumps back here to run it.
fanMstHinAutoLstInsert:

        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        ' An empty result for a group above 1 triggers the fallback; for group 1 nothing is added.
        If gdbRDMstHinAuto.HasRows = False Then
            'ない時
            If L_W.PlanGroupNo > 1 Then
                intSettingSumi = 1
            End If
        Else
            While gdbRDMstHinAuto.Read
                intHaikanBuzaiFlg = 0
                ' Rows with no slave part number, or with IPflg 21 to 24, 31, 32, 41 or 42, are
                ' never written.
                If Trim(gdbRDMstHinAuto("Hinban_Slave").ToString) = "" Then
                    intHaikanBuzaiFlg = 1
                End If

                'Ｄ級は注文時に加える・・・・キャンペーンフラグに対応　合理化）2005.1
                If gdbRDMstHinAuto("IPflg").ToString = "21" Or gdbRDMstHinAuto("IPflg").ToString = "22" Or gdbRDMstHinAuto("IPflg").ToString = "23" Or gdbRDMstHinAuto("IPflg").ToString = "24" Then
                    intHaikanBuzaiFlg = 1
                End If

                'Ｅ級、Ｆ級は加える
                If gdbRDMstHinAuto("IPflg").ToString = "31" Or gdbRDMstHinAuto("IPflg").ToString = "32" Then
                    intHaikanBuzaiFlg = 1
                End If

                'K級は加える k 2004.12
                If gdbRDMstHinAuto("IPflg").ToString = "41" Or gdbRDMstHinAuto("IPflg").ToString = "42" Then
                    intHaikanBuzaiFlg = 1
                End If

                k = 0
                strFlg = gdbRDMstHinAuto("Area").ToString
                k = CIntSafty(strFlg)

                ' Areas 1 to 8 must equal the location, 20 to 22 set a ceiling and 23 and 24 a
                ' floor, while any other code applies no area filter. With location 3, area 21 is
                ' kept because 3 is not above 3, and area 20 is skipped.
                Select Case k
                    Case 1, 2, 3, 4, 5, 6, 7, 8
                        If lngBuf1 <> k Then intHaikanBuzaiFlg = 1
                    Case 20
                        If lngBuf1 > 2 Then intHaikanBuzaiFlg = 1
                    Case 21
                        If lngBuf1 > 3 Then intHaikanBuzaiFlg = 1
                    Case 22
                        If lngBuf1 > 4 Then intHaikanBuzaiFlg = 1
                    Case 23
                        If lngBuf1 < 5 Then intHaikanBuzaiFlg = 1
                    Case 24
                        If lngBuf1 < 4 Then intHaikanBuzaiFlg = 1
                End Select

                If intHaikanBuzaiFlg = 0 Then
                    intBuzaiAddNo = intBuzaiAddNo + 1
                    ' Syu is the numeric IPflg, or the incremented counter when IPflg is null or
                    ' 0, so a counter of 4 gives Syu 5.
                    If IsDBNull(gdbRDMstHinAuto("IPflg")) = False Then
                        strFlg = gdbRDMstHinAuto("IPflg")
                        i = CIntSafty(strFlg)
                        If i = 0 Then i = intBuzaiAddNo
                    Else
                        i = intBuzaiAddNo
                    End If
                    ' The row is created with only RoomID and Syu, and the UPDATE below fills the
                    ' rest by matching that same pair.
                    gcmd.CommandText = "INSERT INTO tblBuzaiK (RoomID,Syu) values(" & intRoomID & "," & i & ")"

                    gcmd.ExecuteNonQuery()
                    gcmd.CommandText = "UPDATE tblBuzaiK SET Syu=" & i

                    gcmd.CommandText = gcmd.CommandText & " ,HinbanB='" & Replace(gdbRDMstHinAuto("Hinban_Slave").ToString, "'", "''") & "'"
                    gcmd.CommandText = gcmd.CommandText & " ,HinName=''"
                    gcmd.CommandText = gcmd.CommandText & " ,Daisu=" & gdbRDMstHinAuto("Daisu")
                    gcmd.CommandText = gcmd.CommandText & " ,Tanka=0"
                    gcmd.CommandText = gcmd.CommandText & " ,Dlen=0"
                    gcmd.CommandText = gcmd.CommandText & " ,DlenNeed=0"
                    gcmd.CommandText = gcmd.CommandText & " WHERE RoomID=" & intRoomID & " AND Syu=" & i
                    gcmd.ExecuteNonQuery()
                    ' The first accepted row, the lowest IPflg that passes, ends the loop;
                    ' filtered rows are passed over.
                    Exit While
                End If
            End While
        End If
        gdbRDMstHinAuto.Close()

        ' intTsuika allows one fallback pass. If group 1 also returns nothing, the else branch
        ' restores the SP connection and clears both flags.
        If intSettingSumi = 1 Then
            If intTsuika = 0 Then
                '１グループ目の場合
                intSettingSumi = 0
                intTsuika = 1
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
                '材料を取得する
                gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE MainPN='" & Replace(strMainPN, "'", "''") & "' AND GroupNo=" & 1 & " ORDER BY IPflg"

                GoTo fanMstHinAutoLstInsert
            Else
                gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
                intSettingSumi = 0
                intTsuika = 0
            End If
        End If

        ' True is returned whether or not a row was written.
        SangyouBuzaiAdd2 = True
    End Function

End Module
