' Writes accessory-part rows into tblBuzai for one room's equipment, using master tables keyed by
' the equipment's main part number, and handles the screen-jump menu buttons. UpdateEstimate
' filters tblHinAddEstimate rows by floor type, plan button and area group. UpdateQhiDuct turns an
' eight-digit duct type code into duct part counts. The two grille methods add grilles from
' tblDuctPipeMulti or from the master's alternate grille. Every insert goes through shared
' commands and readers (gcmd, gcmdMst, gcmdMstHinAuto), so each reader is closed before the next
' command on that connection runs.
Imports System.Math
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid
Imports System.Security.Cryptography


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one tblBuzai row for each master add-on part of strHinban that passes the filters.
    ''' The first free number is held in the form field mintBuzaiAddNo, so repeated calls for
    ''' several units keep numbering in sequence. When intBuzaiRead is 1, strBuzaiOld/intBuzaiOldDai
    ''' (indices 0 to intBuzaiCnt) hold earlier part numbers and quantities.
    ''' </summary>
    Private Sub UpdateEstimate(ByRef strHinban As String, ByRef lngRoomID As Integer, ByRef intRoomIDSub As Short, ByRef intHonDaisu As Short, ByRef intBuzaiRead As Short, ByRef intBuzaiCnt As Short, ByRef strBuzaiOld() As String, ByRef intBuzaiOldDai() As Short, ByRef intType As Short)

        Dim intBuzaiAddNo As Short = 0
        Dim strMainPNS As String = ""
        Dim intBuzaiDaisu As Short
        Dim intGROnlyFD1 As Short = 0
        Dim intGROnlyFD2 As Short = 0
        Dim intIPFD1 As Short = 0
        Dim intIPFD2 As Short = 0
        Dim intIPflg As Short
        Dim strHinbanSlave As String
        Dim strName As String = ""
        Dim intBuzaiPlanNo As Short
        Dim intBuzaiCheck As Short
        Dim intBuzaiGRPNO As Short
        Dim intAreaGRPNO As Short = 0
        Dim intIpCnt As Short
        Dim lngTanka As Integer
        Dim intBUZAI4 As Short = 0
        Dim intGRPUP As Short = 0
        '---登録コマンドオブジェクト定義
        Dim gcmdUpd As New OleDb.OleDbCommand
        gcmdUpd.Connection = gcnDatabase
        '------------------------------------------------------------------------------
        '   機器をはずすと品番がなくなる（インデックスが連番となっているチェック用）
        '------------------------------------------------------------------------------
        If Trim(strHinban) = "" Or Trim(strHinban) = "#" Then
            Exit Sub
        End If

        'フロアーバックチェック時にAGRP取得
        intAreaGRPNO = 0
        ' Only the first tblBuzai-independent tblBukken row is read; its LocationCodeNew becomes
        ' the area group that the Area column of each add-on row is tested against below. If there
        ' are no rows, the area group stays 0.
        gcmd.CommandText = "select * from tblBukken"
        gdbRD = gcmd.ExecuteReader
        If gdbRD.HasRows = False Then
            GoTo NEXTSET
        End If
        While gdbRD.Read
            intAreaGRPNO = CIntSafty(gdbRD("LocationCodeNew").ToString)
            GoTo NEXTSET
        End While
NEXTSET:
        gdbRD.Close()

        '----------------------------------------------------
        '   部材の読み込み（インデックスに名称、単価もあり）
        '----------------------------------------------------
        '   ADD

        intBuzaiAddNo = 50
        ' Numbering starts after 50 on the first call and otherwise resumes from the last number
        ' handed out, so the first part gets 51 on a fresh start.
        If mintBuzaiAddNo = 0 Then
            intBuzaiAddNo = 50
        Else
            intBuzaiAddNo = mintBuzaiAddNo
        End If

        '   通常中間マニの読み込み
        strMainPNS = GetMainPN(strHinban)
        ' Only one of the two FD flags is set. An add-on row with FD = 1 qualifies only for floor
        ' type 0, and FD = 2 qualifies only for any other floor type.
        If KikiBaseFlgNew(0).FD_OA = 0 Then
            intGROnlyFD1 = 1
            intIPFD1 = 1
        Else
            intGROnlyFD2 = 1
            intIPFD2 = 1
        End If
        ' Plan group 1 reads the PES master database and every other group reads the SP master
        ' database. The group number also filters the query.
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If

        intBUZAI4 = 0
        intGRPUP = 0

        gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate " _
                                       & " WHERE MainPN=?" _
                                       & " AND GroupNo=" & L_W.PlanGroupNo _
                                       & " ORDER BY IPflg"
        gcmdMstHinAuto.Parameters.Clear()
        gcmdMstHinAuto.Parameters.AddWithValue("?", strMainPNS)
READSETS:
        ' Parameters are cleared right after execution because gcmdMstHinAuto is shared and the
        ' group-1 retry below rebinds its own value. This label is re-entered for that retry.
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        gcmdMstHinAuto.Parameters.Clear()
        ' With no rows for a group other than 1, intBUZAI4 asks for one retry against group 1 in
        ' the PES database after the reader is closed.
        If gdbRDMstHinAuto.HasRows = False Then
            If L_W.PlanGroupNo > 1 Then
                intBUZAI4 = 1
            End If
            GoTo NEXT2SET
        End If
        GoTo NEXTREC
READ2SET:
        ' intBuzaiCheck = 1 means skip the row. Rows with no slave part number, or with any joint
        ' name or joint count, are marked for skipping first, but the later checks can reset that.
        intBuzaiCheck = 0

        If Trim(gdbRDMstHinAuto("Hinban_Slave").ToString) = "" Then intBuzaiCheck = 1
        If Not IsDBNull(gdbRDMstHinAuto("JointName")) Then intBuzaiCheck = 1
        If Not IsDBNull(gdbRDMstHinAuto("JointNameCNT")) Then intBuzaiCheck = 1

        ' A non-null FD excludes the row unless it matches the current floor type flag. Values
        ' other than 1 and 2 always exclude it.
        If Not IsDBNull(gdbRDMstHinAuto("FD")) Then
            intBuzaiCheck = 1
            Select Case gdbRDMstHinAuto("FD").ToString
                Case 1
                    If intGROnlyFD1 = 1 Then intBuzaiCheck = 0
                Case 2
                    If intGROnlyFD2 = 1 Then intBuzaiCheck = 0
            End Select
        End If

        ' A positive ButtonNo overrides all earlier checks: the row is kept exactly when it equals
        ' the current plan number and dropped otherwise.
        intBuzaiPlanNo = CIntSafty(gdbRDMstHinAuto("ButtonNo").ToString)
        If intBuzaiPlanNo > 0 Then
            If L_W.PlanNo = intBuzaiPlanNo Then
                intBuzaiCheck = 0
            Else
                intBuzaiCheck = 1
            End If
        End If
        intBuzaiGRPNO = 0
        intBuzaiGRPNO = CIntSafty(gdbRDMstHinAuto("Area").ToString)
        ' Area 1–8 must equal the building's area group. 20, 21 and 22 allow groups up to 2, 3 and
        ' 4. 23 needs at least 5 and 24 at least 4. Any other value, including 0, applies no area
        ' limit. For example, area group 3 passes 21 and 22, but fails 20, 23 and 24.
        Select Case intBuzaiGRPNO
            Case 1, 2, 3, 4, 5, 6, 7, 8
                If intAreaGRPNO <> intBuzaiGRPNO Then intBuzaiCheck = 1
            Case 20
                If intAreaGRPNO > 2 Then intBuzaiCheck = 1
            Case 21
                If intAreaGRPNO > 3 Then intBuzaiCheck = 1
            Case 22
                If intAreaGRPNO > 4 Then intBuzaiCheck = 1
            Case 23
                If intAreaGRPNO < 5 Then intBuzaiCheck = 1
            Case 24
                If intAreaGRPNO < 4 Then intBuzaiCheck = 1
        End Select

        If intBuzaiCheck = 0 Then
            intBuzaiAddNo = intBuzaiAddNo + 1
            ' A missing or zero IPflg falls back to the running number, so each such row gets a
            ' distinct row number.
            If Not IsDBNull(gdbRDMstHinAuto("IPflg")) Then
                intIPflg = CIntSafty(CStr(gdbRDMstHinAuto("IPflg")))
                If intIPflg = 0 Then intIPflg = intBuzaiAddNo
            Else
                intIPflg = intBuzaiAddNo
            End If
            ' Written back immediately so the next call continues from here even if this row
            ' inserts nothing.
            mintBuzaiAddNo = intBuzaiAddNo

            strHinbanSlave = gdbRDMstHinAuto("Hinban_Slave").ToString

            If strHinbanSlave <> "" Then
                SetHinmeiTanka(strHinbanSlave, lngTanka, strName)
                intBuzaiDaisu = gdbRDMstHinAuto("Daisu")
                ' A matching old entry only matters when its stored quantity is 0. The master
                ' quantity is then replaced by 0, so that part is written with zero units. A
                ' nonzero old quantity keeps the master value.
                If intBuzaiRead = 1 Then
                    For intIpCnt = 0 To intBuzaiCnt
                        If Trim(strBuzaiOld(intIpCnt)) = strHinbanSlave Then
                            If intBuzaiOldDai(intIpCnt) = 0 Then
                                intBuzaiDaisu = intBuzaiOldDai(intIpCnt)
                            End If
                            Exit For
                        End If
                    Next
                End If
                If strName <> "" Then
                    ' Quantity scales by the number of main units. For example, Daisu 2 with 3
                    ' units gives 6. Rows whose slave part has no name in the price lookup are not
                    ' inserted.
                    intBuzaiDaisu = intHonDaisu * intBuzaiDaisu
                    With gcmdUpd
                        '   インサート
                        .CommandText = "insert into tblBuzai values(" _
                                       & lngRoomID & "," _
                                       & intIPflg & ",?,?," _
                                       & intBuzaiDaisu & "," _
                                       & lngTanka & "," _
                                       & intRoomIDSub & "," _
                                       & intType & ",0)"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", strHinbanSlave)
                        .Parameters.AddWithValue("?", strName)
                        .ExecuteNonQuery()
                    End With

                End If

            End If
        End If
NEXTREC:
        ' Manual read loop: each successful Read jumps back to the row checks, and the end of data
        ' falls through to closing the reader.
        If gdbRDMstHinAuto.Read = True Then GoTo READ2SET
NEXT2SET:
        gdbRDMstHinAuto.Close()
        ' intGRPUP makes the group-1 retry happen at most once. On the first pass, the SQL and
        ' connection are switched and control returns to READSETS.
        If intBUZAI4 = 1 Then
            If intGRPUP = 0 Then
                intBUZAI4 = 0
                intGRPUP = 1
                gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
                gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate " _
                                               & " WHERE MainPN=?" _
                                               & " AND GroupNo=" & 1 _
                                               & " ORDER BY IPflg"
                gcmdMstHinAuto.Parameters.Clear()
                gcmdMstHinAuto.Parameters.AddWithValue("?", strMainPNS)
                GoTo READSETS
            End If
            ' Reached only when the group-1 retry also found no rows, since intBUZAI4 is set again
            ' in that case. The flags are cleared and the command is pointed back at the SP
            ' database.
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
            intBUZAI4 = 0
            intGRPUP = 0
        End If
    End Sub
    'tblBDkaの室ダクトサイズ配管タイプより見積524用ダクト
    Public Sub UpdateQhiDuct(ByRef strQhiDuctType As String, ByRef lngRoomID As Integer, ByRef intHonDaisu As Short, ByRef intRoomIDSub As Short, ByVal intKikiType As Short)

        Dim strBuzaiHinban As String = ""
        Dim intBuzaiKosuu As Short
        Dim strBuzaiNameS As String
        Dim intNoS As String = ""
        Dim lngTanka As Integer

        ' A seven-byte code is padded to eight with a trailing "0". Because the argument is ByRef,
        ' the caller's variable receives the padded value.
        If AnsiLenB(strQhiDuctType) = 7 Then strQhiDuctType = strQhiDuctType & "0"
        ' Each position is one digit, except positions 4–5, which form a single two-digit count
        ' read at i = 4 (so i = 5 is forced to 0), and position 1, which is reduced by one. For
        ' example, "21102013" gives PIW04 1, ETH04 1, ETV04 1, PW041 2, PW042 0 (skipped), PFW04 1
        ' and MWP04 3.
        For i As Short = 1 To 8
            If i = 4 Then
                intBuzaiKosuu = CIntSafty(Mid(strQhiDuctType, i, 2))
            ElseIf i = 5 Then
                intBuzaiKosuu = 0
            Else
                intBuzaiKosuu = CIntSafty(Mid(strQhiDuctType, i, 1))
                If i = 1 Then intBuzaiKosuu = intBuzaiKosuu - 1
            End If
            If intBuzaiKosuu > 0 Then
                Select Case i
                    Case 1
                        strBuzaiHinban = "FY-PIW04"
                        intNoS = "6"
                    Case 2
                        strBuzaiHinban = "FY-ETH04"
                        intNoS = "3"
                    Case 3
                        strBuzaiHinban = "FY-ETV04"
                        intNoS = "3"
                    Case 4
                        strBuzaiHinban = "FY-PW041"
                        intNoS = "4"
                    Case 6
                        strBuzaiHinban = "FY-PW042"
                        intNoS = "5"
                    Case 7
                        strBuzaiHinban = "FY-PFW04"
                        intNoS = "6"
                    Case 8
                        strBuzaiHinban = "FY-MWP04"
                        intNoS = "7"
                End Select
                strBuzaiNameS = ""
                SetHinmeiTanka(strBuzaiHinban, lngTanka, strBuzaiNameS)

                ' A part is written only when the price lookup returns a name. The quantity is the
                ' count times the number of main units, and intNoS becomes the row's second
                ' column.
                If strBuzaiNameS <> "" Then
                    With gcmd
                        '   インサート
                        .CommandText = "insert into tblBuzai values(" _
                                       & lngRoomID & "," _
                                       & intNoS & ",'" _
                                       & strBuzaiHinban & "',?," _
                                       & intHonDaisu * intBuzaiKosuu & "," _
                                       & lngTanka & "," _
                                       & intRoomIDSub & "," _
                                       & intKikiType & "," & 0 & ")"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", strBuzaiNameS)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
            End If
        Next
    End Sub

    'tblDuctPipeMultiより部材のグリレ開口のみ(A1m-A2m)
    Public Sub UpdateGrilforDuctMulti(ByRef lngRoomID As Integer, ByRef intHonDaisu As Short, ByRef intRoomIDSub As Short)

        Dim intGrilKosuu As Short '---グリレ個数
        Dim intCnt1 As Short = 0
        Dim lngTanka As Integer   '---単価２
        Dim strHinbanA1 As String = ""
        Dim strHinbanA2 As String = ""
        Dim strGrilHIN As String = ""
        Dim intGrilNum As Short = 0
        Dim strMainPN As String = ""
        Dim strGrilHINBAN As String = ""
        Dim strGrilHINBANName As String
        Dim strwork As String = ""
        Dim strBuzaiNameS As String
        '---SELECT文での読み込み
        gcmd.CommandText = "SELECT * FROM tblDuctPipeMulti" _
                                   & " WHERE RoomID=" & lngRoomID & " AND RoomIDSub = " & intRoomIDSub
        gdbRD = gcmd.ExecuteReader
        If gdbRD.HasRows = False Then
            GoTo NextRecord1
        End If
        '---データがある場合の処理
        While gdbRD.Read = True
            intCnt1 = 1
            On Error Resume Next
            strHinbanA1 = gdbRD("HinbanA1").ToString
            strHinbanA2 = gdbRD("HinbanA2").ToString
            strwork = gdbRD("Hinban").ToString
            On Error GoTo 0
        End While
NextRecord1:
        gdbRD.Close()
        ' The master lookup runs even when no duct row exists (strwork is then empty). Only the
        ' first master row's GHinban is used.
        strMainPN = GetMainPN(strwork)
        gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN =?"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("?", strMainPN)
        gdbRDMst = gcmdMst.ExecuteReader
        gcmdMst.Parameters.Clear()
        If gdbRDMst.HasRows = False Then
            GoTo NextRecord2
        End If
        While gdbRDMst.Read = True
            strGrilHINBAN = gdbRDMst("GHinban").ToString
            strGrilHIN = gdbRDMst("GNum").ToString
            '------------------------------------
            intGrilNum = CIntSafty(strGrilHIN)
            GoTo NextRecord2
        End While
NextRecord2:
        gdbRDMst.Close()
        ' Nothing is inserted unless at least one tblDuctPipeMulti row was read.
        If intCnt1 = 0 Then
            Exit Sub
        End If

        ' The same grille in both openings becomes one row with quantity 2, and A2 is cleared so
        ' it is not written again. For example, A1 = A2 with 3 units gives one row of 6.
        If strHinbanA1 = strHinbanA2 Then
            If Trim(strHinbanA1) = "" Then Exit Sub
            intGrilKosuu = 2
            strHinbanA2 = ""
        Else
            intGrilKosuu = 1
        End If
        ' Grille rows always use 10 as their number column.
        strGrilHINBANName = 10

        ' If A1 is the standard grille, the method ends here and A2 is not checked either.
        If strHinbanA1 = strGrilHINBAN Then Exit Sub

        strBuzaiNameS = ""
        SetHinmeiTanka(strHinbanA1, lngTanka, strBuzaiNameS)
        With gcmd
            '   インサート
            .CommandText = "insert into tblBuzai values(" _
                           & lngRoomID & "," _
                           & strGrilHINBANName & ",?,?," _
                           & intHonDaisu * intGrilKosuu & "," _
                           & lngTanka & "," _
                           & intRoomIDSub & "," _
                           & 0 & "," & 0 & ")"
            .Parameters.Clear()
            .Parameters.AddWithValue("?", strHinbanA1)
            .Parameters.AddWithValue("?", strBuzaiNameS)

            .ExecuteNonQuery()
            .Parameters.Clear()
        End With

        ' A2 is written as a separate row with one grille per unit, unless it was merged above or
        ' matches the standard grille.
        If strHinbanA2 = "" Then Exit Sub
        If strHinbanA2 = strGrilHINBAN Then Exit Sub

        intGrilKosuu = 1

        strBuzaiNameS = ""
        SetHinmeiTanka(strHinbanA2, lngTanka, strBuzaiNameS)

        With gcmd
            '   インサート
            .CommandText = "insert into tblBuzai values(" _
                           & lngRoomID & "," _
                           & strGrilHINBANName & ",?,?," _
                           & intHonDaisu * intGrilKosuu & "," _
                           & lngTanka & "," _
                           & intRoomIDSub & "," _
                           & 0 & "," & 0 & ")"
            .Parameters.Clear()
            .Parameters.AddWithValue("?", strHinbanA2)
            .Parameters.AddWithValue("?", strBuzaiNameS)

            .ExecuteNonQuery()
            .Parameters.Clear()
        End With

    End Sub
    'グリルのみの部材
    Public Sub UpdateGrilforINI(ByVal strHonHinban As String, ByRef lngRoomID As Integer, ByRef intHonDaisu As Short, ByRef intRoomIDSub As Short, ByVal intKikiType As Short)

        Dim intGrilKosuu As Short
        Dim intCnt1 As Short = 0
        Dim lngTanka As Integer
        Dim intBuzaiNo As String
        Dim strGrilHINBAN As String = ""
        Dim strGrilHIN_INI As String = ""
        Dim strGrilHIN As String = ""
        Dim intGrilNum As Short = 0
        Dim strMainPN As String = ""
        Dim intGrilHIN As Short = 0
        Dim strAreaGrilHin As String
        Dim strBuzaiNameS As String

        '------------------------------------------------------------------
        '   機器のメインP/Nからグリル品番と開口数を取得
        '------------------------------------------------------------------
        strMainPN = GetMainPN(strHonHinban)
        gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN =?"
        gcmdMst.Parameters.Clear()
        gcmdMst.Parameters.AddWithValue("?", strMainPN)
        gdbRDMst = gcmdMst.ExecuteReader
        gcmdMst.Parameters.Clear()
        If gdbRDMst.HasRows = False Then
            GoTo NextRecord2
        Else
            ' Only the first master row is used. intCnt1 marks that one was found.
            While gdbRDMst.Read = True
                strGrilHINBAN = gdbRDMst("GHinban").ToString
                strGrilHIN = gdbRDMst("GNum").ToString
                '------------------------------------
                intGrilNum = CIntSafty(strGrilHIN)
                strGrilHIN_INI = gdbRDMst("GHinban_INI").ToString
                strGrilHIN = gdbRDMst("grille").ToString
                intGrilHIN = CIntSafty(strGrilHIN)  '---グリル個数
                intCnt1 = 1  '---処理モードへ
                GoTo NextRecord2
            End While
        End If
NextRecord2:
        gdbRDMst.Close()

        If intCnt1 = 0 Then Exit Sub
        ' A unit that already has a standard grille part number gets no alternate grille row.
        If Trim(strGrilHINBAN) <> "" Then Exit Sub
        If Trim(strGrilHIN_INI) = "" Then Exit Sub

        strBuzaiNameS = ""
        intBuzaiNo = 10
        strAreaGrilHin = strGrilHIN_INI
        ' For example, a grille count of 2 and 4 main units gives a quantity of 8. The row is
        ' inserted even if the price lookup returns no name.
        intGrilKosuu = intGrilHIN
        SetHinmeiTanka(strAreaGrilHin, lngTanka, strBuzaiNameS)
        With gcmd
            '   インサート
            .CommandText = "insert into tblBuzai values(" _
                           & lngRoomID & "," _
                           & intBuzaiNo & ",?,?," _
                           & intHonDaisu * intGrilKosuu & "," _
                           & lngTanka & "," _
                           & intRoomIDSub & "," _
                           & intKikiType & "," & 0 & ")"
            .Parameters.Clear()
            .Parameters.AddWithValue("?", strAreaGrilHin)
            .Parameters.AddWithValue("?", strBuzaiNameS)
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
    End Sub
#Region "画面ボタン"
    ''' <summary>
    ''' Maps the clicked menu button to a phase number and switches screens. Buttons 51–53 map to
    ''' phases 9–11 and buttons 6–8 map to phases 12–14.
    ''' </summary>
    Private Sub tlsMenuBtn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tlsMenuBtn1.Click, tlsMenuBtn2.Click, tlsMenuBtn3.Click, tlsMenuBtn4.Click, tlsMenuBtn5.Click, tlsMenuBtn6.Click, tlsMenuBtn7.Click, tlsMenuBtn8.Click, tlsMenuBtn51.Click, tlsMenuBtn52.Click, tlsMenuBtn53.Click
        Dim intPage As Integer
        '---- 画面制御

        Select Case CStr(sender.name)
            Case "tlsMenuBtn1"
                intPage = 1
            Case "tlsMenuBtn2"
                intPage = 3
            Case "tlsMenuBtn3"
                intPage = 4
            Case "tlsMenuBtn4"
                '------------------------
                intPage = 6
            Case "tlsMenuBtn5"
                intPage = 7
            Case "tlsMenuBtn51"
                intPage = 9
            Case "tlsMenuBtn52"
                intPage = 10
            Case "tlsMenuBtn53"
                intPage = 11
            Case "tlsMenuBtn6"
                intPage = 12
            Case "tlsMenuBtn7"
                intPage = 13
            Case "tlsMenuBtn8"
                intPage = 14
        End Select

        ' Phase 5 counts as the same screen as phase 4, so that jump is refused with the same
        ' message.
        If L_W.PhaseNo = intPage Then
            MsgBox("同一画面です。", MsgBoxStyle.Exclamation, "画面JUMP")
            Exit Sub
        End If
        '---PHASE画面間ジャンプの禁止
        If L_W.PhaseNo = 5 And intPage = 4 Then
            MsgBox("同一画面です。", MsgBoxStyle.Exclamation, "画面JUMP")
            Exit Sub
        End If

        ' A phase flag of 8 blocks the jump with no message.
        If gtblPhaseFlg(intPage) = 8 Then Exit Sub

        ' The current page must agree to be left, for example after saving, before the phase
        ' changes.
        If ProcessPageOutSelect() = False Then
            Exit Sub
        End If

        ' The target phase is stored before LinkExe so the linked program can act on it. On
        ' success, this form closes.
        L_W.PhaseNo = intPage
        If LinkExe() = True Then
            Close()
            Exit Sub
        End If
        '   メニューフォームからきた場合の設定
        L_W.PhaseNo = 7
        OpenKenDB(L_W.KanriNo, gIni.strWorkFolder)
        OpenMstDB()

        Dim i As Short
        ' The "#" marker, which UpdateEstimate treats as "no part", is cleared from column 23
        ' along with column 22 in flexSelect (data from row 3), and from column 6 along with
        ' column 5 in flexOther (data from row 1).
        For i = 3 To flexSelect.Rows.Count - 1
            With flexSelect
                If Trim(CStr(.Item(i, 23))) = "#" Then
                    .SetData(i, 23, "")
                    .SetData(i, 22, "")
                End If
            End With
        Next

        For i = 1 To flexOther.Rows.Count - 1
            With flexOther
                If Trim(CStr(.Item(i, 6))) = "#" Then
                    .SetData(i, 6, "")
                    .SetData(i, 5, "")
                End If
            End With
        Next

    End Sub
#End Region

End Class
