Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '凡例ラベルの有無（1:申請用/客先用プラン図に凡例ラベルあり　chkHanreiLabelが設定）
    Public gintHanreiLabel_Chk As Short = 0

    '書き直す前の部材（見積追加部材の台数0を引き継ぐ）
    Private Structure BuzaiOld
        ''' <summary>
        ''' Together these five fields are the key of one old tblBuzai row (room, sub-number,
        ''' equipment type) plus the part number and quantity, which is enough to find a room's
        ''' previous parts after they have been deleted.
        ''' </summary>
        Dim RoomID As Integer
        Dim RoomIDSub As Short
        Dim KikiType As Short
        Dim HinbanB As String
        Dim Daisu As Short
    End Structure

    '=========================================================================
    '   処 理 名 : UpdateRoomDataSen
    '   機能説明 : 選択表(flexSelect:常時換気)・その他表(flexOther:局所換気)の内容を
    '             物件DBに書き込む（ReadRoomDataSenで読み直せる形）
    '             tblRoom   : 面積・高さ・気積・換気回数（部屋の先頭行）
    '             tblHinban : 1行につき1件（機器なしは品番"#"）
    '             tblBuzai  : 外気品番(Syu=1)・関連品番(Syu=2)・ルーバー(Syu=11)と見積追加部材
    '             tblDuctPipe/tblDuctPipeMulti : 機器が無くなった・変わった行のダクト計算を削除
    '             tblKikiBaseFlg(New_0/_1) : 機器の選定条件
    '   戻 り 値 : True = 正常 / False = 異常
    '=========================================================================
    Public Function UpdateRoomDataSen() As Boolean
        ' One command object is reused for every statement; because OleDb binds the ? markers by
        ' position, Parameters is cleared before each statement, and leftover values would
        ' otherwise shift into the wrong columns.
        Dim cmdUpd As New OleDb.OleDbCommand
        Dim rdUpd As OleDb.OleDbDataReader
        Dim lstOld As New List(Of BuzaiOld)
        Dim typOld As BuzaiOld
        Dim lstRoom As New List(Of String)          '書き直す部屋（RoomID,KikiType）
        Dim dicZumenID As New Dictionary(Of Integer, Short)
        Dim dicVent As New Dictionary(Of Integer, Decimal)
        Dim lstDuct As New List(Of String)
        Dim strKey As String
        Dim strTable As String
        Dim i, j As Integer
        Dim lngRoomID As Integer
        Dim lngRoomIDPre As Integer
        Dim intRoomIDSub As Short
        Dim intKikiType As Short
        Dim intDaisu As Short
        Dim intCalcSyu As Short
        Dim decVent As Decimal
        Dim strHinban As String
        Dim blnFound As Boolean

        ' The result stays False unless every step completes; the Catch leaves through Exit
        ' Function before the True assignment at the end.
        UpdateRoomDataSen = False

        Try
            cmdUpd.Connection = gcnDatabase
            ' Reset to 0 before any parts are written for this save.
            mintBuzaiAddNo = 0

            '部屋の図面ID・換気回数（読込でL_W.Ventに置き換えた0を戻すため）
            cmdUpd.CommandText = "select * from tblRoom"
            ' Each reader is closed before cmdUpd runs another statement on the same connection.
            rdUpd = cmdUpd.ExecuteReader
            Do While rdUpd.Read
                lngRoomID = CLngSafty(rdUpd("RoomID").ToString)
                ' The dictionary indexer overwrites, so if RoomID were repeated the last row read
                ' would win instead of raising a duplicate-key error.
                dicZumenID(lngRoomID) = CIntSafty(rdUpd("ZumenID").ToString)
                ' The stored Ventilation is kept so the room loop can tell a 0 from the database
                ' apart from the default shown in the grid.
                dicVent(lngRoomID) = CDecSafty(rdUpd("Ventilation").ToString)
            Loop
            rdUpd.Close()

            '書き直す前の部材
            cmdUpd.CommandText = "select * from tblBuzai"
            rdUpd = cmdUpd.ExecuteReader
            ' The snapshot of every tblBuzai row is taken before any delete, so
            ' UpdateBuzaiEstimate can still see a room's previous parts and their quantities.
            Do While rdUpd.Read
                typOld.RoomID = CLngSafty(rdUpd("RoomID").ToString)
                typOld.RoomIDSub = CIntSafty(rdUpd("RoomIDSub").ToString)
                typOld.KikiType = CIntSafty(rdUpd("KikiType").ToString)
                typOld.HinbanB = Trim(rdUpd("HinbanB").ToString)
                typOld.Daisu = CIntSafty(rdUpd("Daisu").ToString)
                ' BuzaiOld is a Structure, so Add stores a copy and reusing typOld on the next row
                ' does not change entries already in the list.
                lstOld.Add(typOld)
            Loop
            rdUpd.Close()

            '表にある部屋の品番・部材を削除してから書き直す
            For i = 3 To flexSelect.Rows.Count - 1
                lngRoomID = CLngSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomID)))
                ' Keys are "RoomID,KikiType" strings; room 12 in the selection table gives "12,0"
                ' and in the other table "12,1", and Contains keeps each key once so each pair is
                ' deleted only once.
                If lngRoomID <> 0 And Not lstRoom.Contains(lngRoomID & ",0") Then lstRoom.Add(lngRoomID & ",0")
            Next
            For i = 1 To flexOther.Rows.Count - 1
                lngRoomID = CLngSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_RoomID)))
                If lngRoomID <> 0 And Not lstRoom.Contains(lngRoomID & ",1") Then lstRoom.Add(lngRoomID & ",1")
            Next
            ' Only rooms shown in a table are cleared, and only for that table's type: key "12,1"
            ' removes room 12's KikiType 1 rows and leaves its KikiType 0 rows and all other rooms
            ' untouched.
            For Each strKey In lstRoom
                For Each strTable In New String() {"tblHinban", "tblBuzai"}
                    cmdUpd.CommandText = "DELETE FROM " & strTable & " WHERE RoomID=? AND KikiType=?"
                    cmdUpd.Parameters.Clear()
                    ' The two parameters are added in the same order as the ? markers, taking the
                    ' room and type back out of the key string.
                    cmdUpd.Parameters.AddWithValue("@RoomID", CLngSafty(strKey.Split(","c)(0)))
                    cmdUpd.Parameters.AddWithValue("@KikiType", CIntSafty(strKey.Split(","c)(1)))
                    cmdUpd.ExecuteNonQuery()
                Next
            Next
            cmdUpd.Parameters.Clear()

            '***** 常時換気（選択表） *****
            intKikiType = 0
            ' lngRoomIDPre holds the previous row's room so that the room-level values are written
            ' once, on the first row of each room.
            lngRoomIDPre = 0
            For i = 3 To flexSelect.Rows.Count - 1
                lngRoomID = CLngSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomID)))
                ' Rows with an empty or zero RoomID are skipped.
                If lngRoomID = 0 Then Continue For
                intRoomIDSub = CIntSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub)))
                intDaisu = CIntSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Daisu)))
                strHinban = Trim(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Hinban)))

                '部屋の値は部屋の先頭行にある（追加機器の行は0）
                If lngRoomID <> lngRoomIDPre Then
                    decVent = CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_VentCnt)))
                    If dicVent.ContainsKey(lngRoomID) Then
                        ' Example: if the database holds 0 and the grid shows L_W.Vent, 0 is
                        ' written back; if the database holds another value, or the room was not
                        ' in tblRoom, the grid value is written as it is.
                        If dicVent(lngRoomID) = 0 And decVent = CDec(L_W.Vent) Then decVent = 0
                    End If
                    ' The update is keyed on RoomID only, so the area, height, volume and
                    ' air-change values apply to the room as a whole.
                    cmdUpd.CommandText = "UPDATE tblRoom SET RoomArea=?, RoomHeight=?, RoomCapacity=?, Ventilation=? WHERE RoomID=?"
                    cmdUpd.Parameters.Clear()
                    cmdUpd.Parameters.AddWithValue("@RoomArea", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomArea))))
                    cmdUpd.Parameters.AddWithValue("@RoomHeight", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomHeight))))
                    cmdUpd.Parameters.AddWithValue("@RoomCapacity", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomCapacity))))
                    cmdUpd.Parameters.AddWithValue("@Ventilation", decVent)
                    cmdUpd.Parameters.AddWithValue("@RoomID", lngRoomID)
                    cmdUpd.ExecuteNonQuery()
                End If
                lngRoomIDPre = lngRoomID

                '使用区分（読込：1=個別、2=共用室、それ以外は空欄）
                Select Case Trim(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Syu)))
                    Case "個別"
                        intCalcSyu = 1
                    Case "共用室"
                        intCalcSyu = 2
                    Case Else
                        intCalcSyu = 3
                End Select

                ' Twenty-four columns and twenty-four markers; the AddWithValue calls below must
                ' follow this column order exactly.
                cmdUpd.CommandText = "INSERT INTO tblHinban (RoomID, RoomIDSub, KikiType, ZumenID, RoomType, Hinban, HinName, Daisu," _
                                   & " NeedQ, NeedP, EffectQ0, EffectQ, EffectQ1, CalcQ, CalcP, Power, Tanka, KikiFlg, CalcSyu, DuctSw2," _
                                   & " BikouNote, HinAutoFlg, SelectNotch, NotchType)" _
                                   & " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                cmdUpd.Parameters.Clear()
                With cmdUpd.Parameters
                    .AddWithValue("@RoomID", lngRoomID)
                    .AddWithValue("@RoomIDSub", intRoomIDSub)
                    .AddWithValue("@KikiType", intKikiType)
                    ' For selection-table rows ZumenID comes from the grid; the other-table loop
                    ' takes it from the tblRoom snapshot instead.
                    .AddWithValue("@ZumenID", CIntSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_ZumenID))))
                    .AddWithValue("@RoomType", CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomType)))
                    ' A row without equipment is still written, with Hinban "#", so every grid row
                    ' with a room produces one tblHinban record.
                    If strHinban = "" Then
                        .AddWithValue("@Hinban", "#")
                    Else
                        .AddWithValue("@Hinban", strHinban)
                    End If
                    .AddWithValue("@HinName", CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Hinname)))
                    .AddWithValue("@Daisu", intDaisu)
                    .AddWithValue("@NeedQ", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_NeedQ))))
                    .AddWithValue("@NeedP", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_NeedP))))
                    .AddWithValue("@EffectQ0", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_EffectQ0))))
                    .AddWithValue("@EffectQ", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_EffectQ))))
                    .AddWithValue("@EffectQ1", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_EffectQ1))))
                    .AddWithValue("@CalcQ", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_CalcQ))))
                    .AddWithValue("@CalcP", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_CalcP))))
                    .AddWithValue("@Power", CDecSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Power))))
                    ' Tanka, KikiFlg and DuctSw2 go through CLngSafty, and the other numeric
                    ' columns through CDecSafty or CIntSafty.
                    .AddWithValue("@Tanka", CLngSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Tanka))))
                    .AddWithValue("@KikiFlg", CLngSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_KikiFlg))))
                    .AddWithValue("@CalcSyu", intCalcSyu)
                    .AddWithValue("@DuctSw2", CLngSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_DuctSw))))
                    .AddWithValue("@BikouNote", CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Bikou)))
                    .AddWithValue("@HinAutoFlg", CIntSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_HinAutoFlg))))
                    .AddWithValue("@SelectNotch", CIntSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_SelectNotch))))
                    .AddWithValue("@NotchType", CIntSafty(CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_NotchType))))
                End With
                cmdUpd.ExecuteNonQuery()
                cmdUpd.Parameters.Clear()

                ' Parts are written only for rows that have equipment; a row stored as "#" gets no
                ' tblBuzai rows.
                If strHinban <> "" Then
                    '外気品番・関連品番・ルーバー
                    InsertBuzai(cmdUpd, lngRoomID, intRoomIDSub, intKikiType, 1, flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_HinbanB1), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_HinnameB1), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_DaisuB1), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_TankaB1), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Out_Flg1))
                    ' Syu 1 is the outdoor-air part and Syu 2 the related part, each taken from
                    ' its own group of grid columns.
                    InsertBuzai(cmdUpd, lngRoomID, intRoomIDSub, intKikiType, 2, flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_HinbanB2), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_HinnameB2), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_DaisuB2), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_TankaB2), flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_Out_Flg2))
                    ' For the louver (Syu 11), the part number comes from getLVHinban_Buzai using
                    ' the equipment number and the LVMainPN cell, and the quantity is the
                    ' equipment quantity. Because the name is Nothing, InsertBuzai looks it up,
                    ' and the output flag is 0.
                    InsertBuzai(cmdUpd, lngRoomID, intRoomIDSub, intKikiType, 11, getLVHinban_Buzai(strHinban, CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_LVMainPN))), Nothing, intDaisu, Nothing, 0)

                    '見積追加部材・Ｑ－ｈｉダクト部材・グリル
                    UpdateBuzaiEstimate(lstOld, strHinban, lngRoomID, intRoomIDSub, intDaisu, intKikiType, CellText(flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_DuctSw)))
                End If
            Next i

            '***** 局所換気（その他表） *****
            intKikiType = 1
            ' Other-table rows are written as KikiType 0's counterpart, KikiType 1, with no
            ' tblRoom update, so room values come from the selection table only.
            For i = 1 To flexOther.Rows.Count - 1
                lngRoomID = CLngSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_RoomID)))
                If lngRoomID = 0 Then Continue For
                intRoomIDSub = CIntSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub)))
                intDaisu = CIntSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_Daisu)))
                strHinban = Trim(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_Hinban)))

                ' Sixteen columns; NeedP, CalcQ, CalcP, Power, CalcSyu and the remark and notch
                ' columns are not set for these rows.
                cmdUpd.CommandText = "INSERT INTO tblHinban (RoomID, RoomIDSub, KikiType, ZumenID, RoomType, Hinban, HinName, Daisu," _
                                   & " NeedQ, EffectQ0, EffectQ, EffectQ1, Tanka, KikiFlg, DuctSw2, HinAutoFlg)" _
                                   & " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                cmdUpd.Parameters.Clear()
                With cmdUpd.Parameters
                    .AddWithValue("@RoomID", lngRoomID)
                    .AddWithValue("@RoomIDSub", intRoomIDSub)
                    .AddWithValue("@KikiType", intKikiType)
                    ' ZumenID comes from the tblRoom snapshot; a room not in tblRoom is given
                    ' Nothing.
                    If dicZumenID.ContainsKey(lngRoomID) Then
                        .AddWithValue("@ZumenID", dicZumenID(lngRoomID))
                    Else
                        .AddWithValue("@ZumenID", Nothing)
                    End If
                    .AddWithValue("@RoomType", CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_RoomType)))
                    If strHinban = "" Then
                        .AddWithValue("@Hinban", "#")
                    Else
                        .AddWithValue("@Hinban", strHinban)
                    End If
                    .AddWithValue("@HinName", CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_Hinname)))
                    .AddWithValue("@Daisu", intDaisu)
                    .AddWithValue("@NeedQ", CDecSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_NeedQ))))
                    .AddWithValue("@EffectQ0", CDecSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_EffectQ0))))
                    .AddWithValue("@EffectQ", CDecSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_EffectQ))))
                    .AddWithValue("@EffectQ1", CDecSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_EffectQ1))))
                    .AddWithValue("@Tanka", CLngSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_Tanka))))
                    .AddWithValue("@KikiFlg", CLngSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_KikiFlg))))
                    .AddWithValue("@DuctSw2", CLngSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_DuctSw))))
                    .AddWithValue("@HinAutoFlg", CIntSafty(CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_HinAutoFlg))))
                End With
                cmdUpd.ExecuteNonQuery()
                cmdUpd.Parameters.Clear()

                If strHinban <> "" Then
                    ' Syu 1 and 2 are written as in the selection table, but from the other
                    ' table's columns.
                    InsertBuzai(cmdUpd, lngRoomID, intRoomIDSub, intKikiType, 1, flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_HinbanB1), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_HinNameB1), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_DaisuB1), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_TankaB1), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_Out_Flg1))
                    InsertBuzai(cmdUpd, lngRoomID, intRoomIDSub, intKikiType, 2, flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_HinbanB2), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_HinnameB2), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_DaisuB2), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_TankaB2), flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_Out_Flg2))
                    'ルーバーの出力フラグは読込で関連品番の列(Out_Flg2)に入る
                    InsertBuzai(cmdUpd, lngRoomID, intRoomIDSub, intKikiType, 11, getLVHinban_Buzai(strHinban, CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_LVMainPN))), Nothing, intDaisu, Nothing, flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_Out_Flg2))

                    ' The estimate parts are written after the louver so that they see the parts
                    ' already stored for this row.
                    UpdateBuzaiEstimate(lstOld, strHinban, lngRoomID, intRoomIDSub, intDaisu, intKikiType, CellText(flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_DuctSw)))
                End If
            Next i

            '***** ダクト計算：機器の無くなった行・機器（本体品番）の変わった行の分を削除 *****
            For Each strTable In New String() {"tblDuctPipe", "tblDuctPipeMulti"}
                ' The list is cleared for each table so that keys from tblDuctPipe are not checked
                ' against tblDuctPipeMulti.
                lstDuct.Clear()
                cmdUpd.CommandText = "select * from " & strTable
                rdUpd = cmdUpd.ExecuteReader
                Do While rdUpd.Read
                    ' Each duct row becomes "RoomID,RoomIDSub,KikiType,Hinban", for example
                    ' "12,1,0,ABC-100", and the loop below splits it back into its four fields.
                    lstDuct.Add(CLngSafty(rdUpd("RoomID").ToString) & "," & CIntSafty(rdUpd("RoomIDSub").ToString) & "," _
                                & CIntSafty(rdUpd("KikiType").ToString) & "," & Trim(rdUpd("Hinban").ToString))
                Loop
                rdUpd.Close()

                For Each strKey In lstDuct
                    lngRoomID = CLngSafty(strKey.Split(","c)(0))
                    intRoomIDSub = CIntSafty(strKey.Split(","c)(1))
                    intKikiType = CIntSafty(strKey.Split(","c)(2))
                    ' Duct rows of rooms that were not rewritten are left alone; the check
                    ' rebuilds the same "RoomID,KikiType" key used for the deletes.
                    If Not lstRoom.Contains(lngRoomID & "," & intKikiType) Then Continue For

                    blnFound = False
                    ' The type picks which grid to search, each starting at its own first data
                    ' row.
                    If intKikiType = 0 Then
                        For j = 3 To flexSelect.Rows.Count - 1
                            If CLngSafty(CellText(flexSelect(j, SelectTextMatrixIndex.gcintSelectIdx_RoomID))) = lngRoomID _
                                And CIntSafty(CellText(flexSelect(j, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))) = intRoomIDSub Then
                                strHinban = Trim(CellText(flexSelect(j, SelectTextMatrixIndex.gcintSelectIdx_Hinban)))
                                ' The row is kept only if the grid row still has equipment and its
                                ' GetMainPN equals that of the stored number; a row now blank, or
                                ' with another main number, leaves blnFound False.
                                If strHinban <> "" And GetMainPN(strHinban) = GetMainPN(strKey.Split(","c)(3)) Then blnFound = True
                                ' Only the first grid row with the same room and sub-number is
                                ' compared; if none exists, the duct row is deleted.
                                Exit For
                            End If
                        Next j
                    Else
                        For j = 1 To flexOther.Rows.Count - 1
                            If CLngSafty(CellText(flexOther(j, OtherTextMatrixIndex.gcintOtherIdx_RoomID))) = lngRoomID _
                                And CIntSafty(CellText(flexOther(j, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))) = intRoomIDSub Then
                                strHinban = Trim(CellText(flexOther(j, OtherTextMatrixIndex.gcintOtherIdx_Hinban)))
                                If strHinban <> "" And GetMainPN(strHinban) = GetMainPN(strKey.Split(","c)(3)) Then blnFound = True
                                Exit For
                            End If
                        Next j
                    End If

                    If blnFound = False Then
                        ' The delete covers every duct row with this room, sub-number and type, so
                        ' later keys with the same triple delete nothing more.
                        cmdUpd.CommandText = "DELETE FROM " & strTable & " WHERE RoomID=? AND RoomIDSub=? AND KikiType=?"
                        cmdUpd.Parameters.Clear()
                        cmdUpd.Parameters.AddWithValue("@RoomID", lngRoomID)
                        cmdUpd.Parameters.AddWithValue("@RoomIDSub", intRoomIDSub)
                        cmdUpd.Parameters.AddWithValue("@KikiType", intKikiType)
                        cmdUpd.ExecuteNonQuery()
                        cmdUpd.Parameters.Clear()
                    End If
                Next
            Next

            '***** 機器の選定条件 *****
            Call UpdateKikiBaseFlg(L_W.PlanGroupNo, L_W.PlanNo)

        Catch ex As Exception
            ' Any exception shows the message and returns False; statements already executed are
            ' not rolled back here.
            MsgBox("部屋・機器のデータが保存できませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "ﾃﾞｰﾀ登録")
            Exit Function
        End Try

        ' Reached only when every write, the duct cleanup and UpdateKikiBaseFlg have finished.
        UpdateRoomDataSen = True

    End Function

    '-------------------------------------------------------------------------
    '   部材1件を書く（品番が空欄の時は書かない）。品名がNothingの時は品名もマスタから。
    '   単価は起動時の読込（ReadRoomDataSen）と同じく物件の価格設定の単価、無い品番は表の単価
    '   （屋外ﾌｰﾄﾞのみ変更・スイッチの反映は表の単価を前の部材のまま残す）
    '-------------------------------------------------------------------------
    Private Sub InsertBuzai(ByVal cmdUpd As OleDb.OleDbCommand, ByVal lngRoomID As Integer, ByVal intRoomIDSub As Short, ByVal intKikiType As Short, ByVal intSyu As Short, _
                            ByVal objHinban As Object, ByVal objName As Object, ByVal objDaisu As Object, ByVal objTanka As Object, ByVal objOutFlg As Object)
        Dim strHinbanB As String
        Dim strName As String = ""
        Dim lngTanka As Integer

        ' CellText turns Nothing or DBNull into "", so an empty cell and a missing value are
        ' treated alike.
        strHinbanB = Trim(CellText(objHinban))
        ' A blank number or "#" writes nothing, so the equipment-less marker never becomes a part
        ' row.
        If strHinbanB = "" Or strHinbanB = "#" Then Exit Sub

        ' Passing Nothing for the name means the name is looked up with SetHinmei rather than read
        ' from a cell.
        If objName Is Nothing Then
            strName = SetHinmei(strHinbanB)
        Else
            strName = CellText(objName)
        End If
        ' The price from GetTanka wins; only when it is 0 or less is the grid price used. For
        ' example, GetTanka 0 with a grid cell of "1500" stores 1500.
        lngTanka = GetTanka(strHinbanB)
        If lngTanka <= 0 Then lngTanka = CLngSafty(CellText(objTanka))

        ' Nine columns, with parameters added in the same order.
        cmdUpd.CommandText = "INSERT INTO tblBuzai (RoomID, Syu, HinbanB, HinName, Daisu, Tanka, RoomIDSub, KikiType, Out_Flg) VALUES (?,?,?,?,?,?,?,?,?)"
        cmdUpd.Parameters.Clear()
        cmdUpd.Parameters.AddWithValue("@RoomID", lngRoomID)
        cmdUpd.Parameters.AddWithValue("@Syu", intSyu)
        cmdUpd.Parameters.AddWithValue("@HinbanB", strHinbanB)
        cmdUpd.Parameters.AddWithValue("@HinName", strName)
        ' The quantity is read from the given cell or value through CellText, so an equipment
        ' quantity passed as a number works the same as a grid cell.
        cmdUpd.Parameters.AddWithValue("@Daisu", CIntSafty(CellText(objDaisu)))
        cmdUpd.Parameters.AddWithValue("@Tanka", lngTanka)
        cmdUpd.Parameters.AddWithValue("@RoomIDSub", intRoomIDSub)
        cmdUpd.Parameters.AddWithValue("@KikiType", intKikiType)
        cmdUpd.Parameters.AddWithValue("@Out_Flg", CIntSafty(CellText(objOutFlg)))
        cmdUpd.ExecuteNonQuery()
        cmdUpd.Parameters.Clear()
    End Sub

    '-------------------------------------------------------------------------
    '   機器1台分の見積用部材（見積追加部材、Ｑ－ｈｉのダクト部材、グリル）を書く
    '-------------------------------------------------------------------------
    Private Sub UpdateBuzaiEstimate(ByVal lstOld As List(Of BuzaiOld), ByVal strHinban As String, ByVal lngRoomID As Integer, ByVal intRoomIDSub As Short, _
                                    ByVal intDaisu As Short, ByVal intKikiType As Short, ByVal strDuctSw As String)
        Dim strBuzaiOld() As String
        Dim intBuzaiOldDai() As Short
        Dim intBuzaiRead As Short
        Dim intBuzaiCnt As Short
        Dim lstRow As List(Of BuzaiOld)
        Dim cmdMulti As OleDb.OleDbCommand
        Dim rdMulti As OleDb.OleDbDataReader
        Dim blnMulti As Boolean
        Dim k As Short

        '前回の部材（台数0にした見積追加部材を0のまま残す）
        lstRow = lstOld.FindAll(Function(b) b.RoomID = lngRoomID And b.RoomIDSub = intRoomIDSub And b.KikiType = intKikiType)
        ' With three old rows, intBuzaiRead is 1 and intBuzaiCnt is 2 (the last index); with none,
        ' both are 0.
        If lstRow.Count > 0 Then
            intBuzaiRead = 1
            intBuzaiCnt = lstRow.Count - 1
        Else
            intBuzaiRead = 0
            intBuzaiCnt = 0
        End If
        ' ReDim takes the upper bound, so the arrays hold intBuzaiCnt + 1 entries, which is three
        ' for three old rows and one for none.
        ReDim strBuzaiOld(intBuzaiCnt)
        ReDim intBuzaiOldDai(intBuzaiCnt)
        For k = 0 To lstRow.Count - 1
            strBuzaiOld(k) = lstRow(k).HinbanB
            intBuzaiOldDai(k) = lstRow(k).Daisu
        Next
        ' With no old rows, the single slot holds "" and intBuzaiRead stays 0.
        If lstRow.Count = 0 Then strBuzaiOld(0) = ""

        ' UpdateEstimate receives the old numbers and quantities together with the read flag and
        ' the upper bound.
        Call UpdateEstimate(strHinban, lngRoomID, intRoomIDSub, intDaisu, intBuzaiRead, intBuzaiCnt, strBuzaiOld, intBuzaiOldDai, intKikiType)

        'Ｑ－ｈｉ（天井排風機）はダクト構成コードの部材
        If IsQhi_Ten(GetKikiFlg_N(strHinban)) = 1 And AnsiLenB(Trim(strDuctSw)) >= 7 Then
            strDuctSw = Trim(strDuctSw)
            Call UpdateQhiDuct(strDuctSw, lngRoomID, intDaisu, intRoomIDSub, intKikiType)
        End If

        '多室ダクトはその開口のグリル、それ以外は機器のグリル
        blnMulti = False
        ' Only KikiType 0 rows look for multi-room ducts; KikiType 1 rows always take the
        ' equipment grille.
        If intKikiType = 0 Then
            ' A separate command with its own parameters is used, so the caller's cmdUpd is left
            ' unchanged.
            cmdMulti = New OleDb.OleDbCommand
            cmdMulti.Connection = gcnDatabase
            ' The query matches room and sub-number with any KikiType, and it runs before the duct
            ' cleanup in UpdateRoomDataSen, so it sees tblDuctPipeMulti as it was before that
            ' cleanup.
            cmdMulti.CommandText = "SELECT * FROM tblDuctPipeMulti WHERE RoomID=? AND RoomIDSub = ?"
            cmdMulti.Parameters.AddWithValue("@RoomID", lngRoomID)
            cmdMulti.Parameters.AddWithValue("@RoomIDSub", intRoomIDSub)
            rdMulti = cmdMulti.ExecuteReader
            ' Only whether a row exists matters, and the reader is closed straight away.
            blnMulti = rdMulti.HasRows
            rdMulti.Close()
        End If
        ' A multi-room duct gets grilles for its openings; otherwise the grille is chosen from the
        ' equipment number.
        If blnMulti Then
            Call UpdateGrilforDuctMulti(lngRoomID, intDaisu, intRoomIDSub)
        Else
            Call UpdateGrilforINI(strHinban, lngRoomID, intDaisu, intRoomIDSub, intKikiType)
        End If
    End Sub

    '-------------------------------------------------------------------------
    '   セルの値を文字列で（空・DBNullは""）
    '-------------------------------------------------------------------------
    Private Function CellText(ByVal objValue As Object) As String
        ' OrElse stops at Nothing, so IsDBNull is checked only for a real value.
        If objValue Is Nothing OrElse IsDBNull(objValue) Then Return ""
        ' Numbers and other non-string cell values are converted with CStr.
        Return CStr(objValue)
    End Function

    '=========================================================================
    '   処 理 名 : SetSankouOutLocal
    '   機能説明 : 参考見積書出力の物件設定を初期設定(参考見積書出力)に戻す
    '             （プラングループが変わると参考見積に出ない物量は再設定が必要）
    '=========================================================================
    Private Sub SetSankouOutLocal()
        ' The value from gIni.intSankouOut replaces the plan's current setting.
        L_W.SankouOutLocal = gIni.intSankouOut
    End Sub

End Class
