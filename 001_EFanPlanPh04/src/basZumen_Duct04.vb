' Loads drawing shapes from the table tblZukei into a Collection of Zukei objects, and writes a
' collection back as INSERT rows. ReadZukeiData04 always loads background, ratio and ungrouped
' picture rows first. It then loads up to five more groups, each switched on by the intKillSyu
' flags. For the two equipment groups it also records each row's room key and runs one more query
' per key to fetch the related KikiType>2 shapes, dropping adjacent duplicates with chkZukeiSame.
' Every query shares the global command gcmd and reader gdbRD, so each reader is closed before the
' next ExecuteReader. UpdateZukeiData04 walks the module-level mcolZukeis, turns each intType back
' into the text name stored in the ZukeiType column, and inserts one row per object.
Option Explicit On 
Module basZumen_Duct04
    '**********************************
    '　図面操作モジュール
    '　機能：tblZukeiに関する操作
    '**********************************
    Public mcolZukeis As New Collection
    '*********************************************************************************
    '　機能：図面をコレクションにセットする
    '*********************************************************************************
    Public Sub ReadZukeiData04(ByVal intKillSyu() As Short, ByRef colZukeis As Collection)
        Dim i As Short                  'ループ
        Dim k As Short                  'ループ
        Dim ZukeiWork As Zukei          '図形ワーク
        ' Last shape actually added during the current per-equipment query. Each new candidate is
        ' compared with it, so it must be reset to Nothing before every such query.
        Dim ZukeiWorkPre As Zukei       '前回図形ワーク
        ' The three arrays run in parallel: slot n holds the RoomID, RoomIDSub and ZumenType of
        ' the n-th equipment row kept in the current group. Dim (300) gives indices 0 to 300,
        ' which is 301 slots, while the clearing loop below resets only 0 to 299.
        Dim lngKikiID(300) As Integer     '機器ID
        Dim lngKikiIDSub(300) As Integer  '機器IDサブ
        Dim lngKikiType(300) As Integer   '機器タイプ
        ' Number of filled slots in the parallel arrays, which is also the next free index. It is
        ' reset to 0 for each group k.
        Dim Autonumber As Short         '自動採番
        ' Counts the shapes added for the current equipment key. While it is 0 there is no
        ' predecessor, so the next kept shape is added without comparison.
        Dim iKagen As Short

        '先に背景図面(1日分)を全部読み込み。なぜなら端が一番下になる。
        gcmd.CommandText = "select * from tblZukei WHERE ZukeiType='zktRatio' OR ZukeiType='zktBackground' OR (ZukeiType='zktPicture' AND GroopNo=0)"
        ' This pass does not look at intKillSyu, so background, ratio and ungrouped picture shapes
        ' are always loaded, and always ahead of every group read below.
        gdbRD = gcmd.ExecuteReader
        Do While gdbRD.Read
            ' Background rows copy fewer fields than other rows: Value3, Value4, Value7 and Value8
            ' are never read, so they keep the Integer default 0 in the new object.
            If gdbRD.Item("ZukeiType").ToString = "zktBackground" Then
                'データ格納
                ZukeiWork = New Zukei                                                       '図形
                With ZukeiWork
                    .ZumenID = CLngSafty(gdbRD.Item("ZumenID").ToString)                    '図面ID
                    .ZumenType = CLngSafty(gdbRD.Item("ZumenType").ToString)                '図面タイプ
                    .intType = Zukei.ZukeiType.zktBackground                                '図形タイプ
                    .strStrings = gdbRD.Item("Strings").ToString                            '文字列
                    ' Value1 to Value8, KigouMove, KigouX and KigouY are assigned the column text
                    ' directly and depend on implicit String-to-Integer conversion; for example
                    ' the text "120" becomes 120. Other numeric fields go through CLngSafty
                    ' instead.
                    .lngValue1 = gdbRD.Item("Value1").ToString                              '値その他１
                    .lngValue2 = gdbRD.Item("Value2").ToString                              '値その他２
                    .lngValue5 = gdbRD.Item("Value5").ToString                              '値その他5
                    .lngValue6 = gdbRD.Item("Value6").ToString                              '値その他6
                    .sngValue9 = CSngSafty(gdbRD.Item("Value9").ToString)                   '値その他９
                    ' A stored Value9 of 0 becomes 1, while for example 0.5 stays 0.5. All three
                    ' readers apply this rule, so no shape loaded by this method has sngValue9 =
                    ' 0.
                    If .sngValue9 = 0 Then
                        .sngValue9 = 1
                    End If
                    .lngGroopNo = CLngSafty(gdbRD.Item("GroopNo").ToString)                 'グループ
                    .lngKikiType = CLngSafty(gdbRD.Item("KikiType").ToString)               '機器タイプ
                    .lngDsize = CLngSafty(gdbRD.Item("Dsize").ToString)                     'D寸法値
                    .lngDsizePos = CLngSafty(gdbRD.Item("DsizePos").ToString)               'D寸法位置
                    .strKigou = gdbRD.Item("Kigou").ToString                                '機器記号
                    .lngKigouPos = CLngSafty(gdbRD.Item("KigouPos").ToString)               '機器記号位置
                    .strHinban = gdbRD.Item("Hinban").ToString                              '品番
                    .lngRoomID = CLngSafty(gdbRD.Item("RoomID").ToString)                   '室ID
                    .lngRoomIDSub = CLngSafty(gdbRD.Item("RoomIDSub").ToString)             '室ID枝番
                    .strColorCodeName = gdbRD.Item("ColorCodeName").ToString                '色名称
                    .KigouMove = gdbRD.Item("KigouMove").ToString
                    .KigouX = gdbRD.Item("KigouX").ToString
                    .KigouY = gdbRD.Item("KigouY").ToString
                    ' The collection stores a reference to the object, so clearing ZumenWork to
                    ' Nothing right after only drops the local variable; the added shape is kept.
                    colZukeis.Add(ZukeiWork)
                End With
                ZukeiWork = Nothing
            Else
                ZukeiWork = New Zukei                                                       '図形
                With ZukeiWork
                    .ZumenID = CLngSafty(gdbRD.Item("ZumenID").ToString)                    '図面ID
                    .ZumenType = CLngSafty(gdbRD.Item("ZumenType").ToString)                '図面タイプ
                    ' The query's WHERE clause leaves only zktRatio and zktPicture rows for this
                    ' branch, so only those two names are mapped.
                    Select Case gdbRD.Item("ZukeiType").ToString
                        Case "zktPicture"
                            .intType = Zukei.ZukeiType.zktPicture
                        Case "zktRatio"                                                         '図形タイプ
                            .intType = Zukei.ZukeiType.zktRatio
                    End Select
                    ' Blank or whitespace-only Strings are stored as "", but other text is kept
                    ' untrimmed; for example "   " becomes "" and " A" stays " A".
                    If Trim(gdbRD.Item("Strings").ToString) = "" Then
                        .strStrings = ""
                    Else
                        .strStrings = gdbRD.Item("Strings").ToString                            '文字列
                    End If
                    .lngValue1 = gdbRD.Item("Value1").ToString                              '値その他１
                    .lngValue2 = gdbRD.Item("Value2").ToString                              '値その他２
                    .lngValue3 = gdbRD.Item("Value3").ToString                              '値その他３
                    .lngValue4 = gdbRD.Item("Value4").ToString                              '値その他４
                    .lngValue5 = gdbRD.Item("Value5").ToString                              '値その他5
                    .lngValue6 = gdbRD.Item("Value6").ToString                              '値その他6
                    .lngValue7 = gdbRD.Item("Value7").ToString                              '値その他7
                    .lngValue8 = gdbRD.Item("Value8").ToString                              '値その他8
                    .sngValue9 = CSngSafty(gdbRD.Item("Value9").ToString)                   '値その他９
                    If .sngValue9 = 0 Then
                        .sngValue9 = 1
                    End If
                    .lngGroopNo = CLngSafty(gdbRD.Item("GroopNo").ToString)                 'グループ
                    .lngKikiType = CLngSafty(gdbRD.Item("KikiType").ToString)               '機器タイプ
                    .lngDsize = CLngSafty(gdbRD.Item("Dsize").ToString)                     'D寸法値
                    .lngDsizePos = CLngSafty(gdbRD.Item("DsizePos").ToString)               'D寸法位置
                    .strKigou = gdbRD.Item("Kigou").ToString                                '機器記号
                    .lngKigouPos = CLngSafty(gdbRD.Item("KigouPos").ToString)               '機器記号位置
                    .strHinban = gdbRD.Item("Hinban").ToString                              '品番
                    .lngRoomID = CLngSafty(gdbRD.Item("RoomID").ToString)                   '室ID
                    .lngRoomIDSub = CLngSafty(gdbRD.Item("RoomIDSub").ToString)             '室ID枝番
                    .strColorCodeName = gdbRD.Item("ColorCodeName").ToString                '色名称
                    .KigouMove = gdbRD.Item("KigouMove").ToString
                    .KigouX = gdbRD.Item("KigouX").ToString
                    .KigouY = gdbRD.Item("KigouY").ToString
                    colZukeis.Add(ZukeiWork)
                End With
                ZukeiWork = Nothing
            End If
        Loop
        ' gdbRD and gcmd are shared globals, and the reader must be closed before gcmd can run the
        ' next ExecuteReader.
        gdbRD.Close()

        '機器種類別に
        For k = 0 To 4
            '機器のIDを求める
            For i = 0 To 299
                ' The parallel arrays are cleared for every group k, so the per-equipment queries
                ' after each group only see keys recorded by that group.
                lngKikiID(i) = 0
                lngKikiIDSub(i) = 0
                lngKikiType(i) = 0
            Next
            Autonumber = 0
            ' intKillSyu must have at least five elements, one per k. Only the value 1 enables a
            ' group; any other value skips that group's query and leaves its shapes out of
            ' colZukeis.
            If intKillSyu(k) = 1 Then
                ' Group 0 loads room-linked ungrouped text and all labels. Group 1 loads non-area
                ' boxes and zktBezier3 curves. Group 2 loads vent symbols plus ungrouped lines and
                ' Bezier curves. Groups 3 and 4 load every room-linked row with KikiType 1 or 2,
                ' whatever its shape type.
                Select Case k
                    Case 0       '部材
                        gcmd.CommandText = "select * from tblZukei WHERE (ZukeiType='zktText' AND GroopNo=0 AND RoomID>0) OR ZukeiType='zktLabel'"
                    Case 1
                        gcmd.CommandText = "select * from tblZukei WHERE ZukeiType='zktBoxNonArea' OR ZukeiType='zktBezier3'"
                    Case 2                    'ダクト直線
                        gcmd.CommandText = "select * from tblZukei WHERE ZukeiType='zktSymbolVent0' OR ZukeiType='zktSymbolVent1' OR ZukeiType='zktSymbolVent2' OR (ZukeiType='zktLine' AND GroopNo=0) OR (ZukeiType='zktBezier' AND GroopNo=0)"
                    Case 3              '機器
                        gcmd.CommandText = "select * from tblZukei WHERE RoomID>0 AND KikiType=1"
                    Case 4
                        gcmd.CommandText = "select * from tblZukei WHERE RoomID>0 AND KikiType=2"
                End Select
                gdbRD = gcmd.ExecuteReader
                Do While gdbRD.Read
                    ' The k=3 and k=4 queries filter only by RoomID and KikiType, so background
                    ' rows can come back here. They are skipped because the first pass already
                    ' loaded every background row.
                    If gdbRD.Item("ZukeiType").ToString = "zktBackground" Then

                    Else
                        'データ格納
                        ZukeiWork = New Zukei                                                   '図形
                        With ZukeiWork
                            .ZumenID = CLngSafty(gdbRD.Item("ZumenID").ToString)                '図面ID
                            .ZumenType = CLngSafty(gdbRD.Item("ZumenType").ToString)            '図面タイプ
                            ' A ZukeiType text with no matching Case leaves intType at its default
                            ' 0, which is zktBox; for example a row typed zktScaleArea would load
                            ' as a box. The stored texts zktSymbolFloorConnO and
                            ' zktSymbolFloorConnI map to the longer enum names ending in Out and
                            ' In.
                            Select Case gdbRD.Item("ZukeiType").ToString                        '図形タイプ
                                Case "zktSymbolFan"
                                    .intType = Zukei.ZukeiType.zktSymbolFan
                                Case "zktSymbolFan2"
                                    .intType = Zukei.ZukeiType.zktSymbolFan2
                                Case "zktSymbolFan3"
                                    .intType = Zukei.ZukeiType.zktSymbolFan3
                                Case "zktSymbolFan4"
                                    .intType = Zukei.ZukeiType.zktSymbolFan4
                                Case "zktSymbolFan5"
                                    .intType = Zukei.ZukeiType.zktSymbolFan5
                                Case "zktSymbolFan6"
                                    .intType = Zukei.ZukeiType.zktSymbolFan6
                                Case "zktSymbolFan7"
                                    .intType = Zukei.ZukeiType.zktSymbolFan7
                                Case "zktSymbolFan8"
                                    .intType = Zukei.ZukeiType.zktSymbolFan8
                                Case "zktSymbolFan9"
                                    .intType = Zukei.ZukeiType.zktSymbolFan9
                                Case "zktSymbolVent0"
                                    .intType = Zukei.ZukeiType.zktSymbolVent0
                                Case "zktSymbolVent1"
                                    .intType = Zukei.ZukeiType.zktSymbolVent1
                                Case "zktSymbolVent2"
                                    .intType = Zukei.ZukeiType.zktSymbolVent2
                                Case "zktLabel"
                                    .intType = Zukei.ZukeiType.zktLabel
                                Case "zktBox"
                                    .intType = Zukei.ZukeiType.zktBox
                                Case "zktFillBox"
                                    .intType = Zukei.ZukeiType.zktFillBox
                                Case "zktBoxNonArea"
                                    .intType = Zukei.ZukeiType.zktBoxNonArea
                                Case "zktFillBoxRange"
                                    .intType = Zukei.ZukeiType.zktFillBoxRange
                                Case "zktFillBoxGril"
                                    .intType = Zukei.ZukeiType.zktFillBoxGril
                                Case "zktFillBoxNetu"
                                    .intType = Zukei.ZukeiType.zktFillBoxNetu
                                Case "zktFillBoxQhi"
                                    .intType = Zukei.ZukeiType.zktFillBoxQhi
                                Case "zktFillBox30"
                                    .intType = Zukei.ZukeiType.zktFillBox30
                                Case "zktSymbolNano"
                                    .intType = Zukei.ZukeiType.zktSymbolNano
                                Case "zktLine"
                                    .intType = Zukei.ZukeiType.zktLine
                                Case "zktPicture"
                                    .intType = Zukei.ZukeiType.zktPicture
                                Case "zktText"
                                    .intType = Zukei.ZukeiType.zktText
                                Case "zktSymbolMainUnit"
                                    .intType = Zukei.ZukeiType.zktSymbolMainUnit
                                Case "zktSymbolMainUnit2"
                                    .intType = Zukei.ZukeiType.zktSymbolMainUnit2
                                Case "zktSymbolJUnit"
                                    .intType = Zukei.ZukeiType.zktSymbolJUnit
                                Case "zktSymbolHoodSp"
                                    .intType = Zukei.ZukeiType.zktSymbolHoodSp
                                Case "zktSymbolHoodEx"
                                    .intType = Zukei.ZukeiType.zktSymbolHoodEx
                                Case "zktSymbolVentBox"
                                    .intType = Zukei.ZukeiType.zktSymbolVentBox
                                Case "zktSymbolYKan"
                                    .intType = Zukei.ZukeiType.zktSymbolYKan
                                Case "zktSymbolKKan"
                                    .intType = Zukei.ZukeiType.zktSymbolKKan
                                Case "zktSymbolFloorConnO"
                                    .intType = Zukei.ZukeiType.zktSymbolFloorConnOut
                                Case "zktSymbolFloorConnI"
                                    .intType = Zukei.ZukeiType.zktSymbolFloorConnIn
                                Case "zktSymbolAirOut"
                                    .intType = Zukei.ZukeiType.zktSymbolAirOut
                                Case "zktSymbolAirIn"
                                    .intType = Zukei.ZukeiType.zktSymbolAirIn
                                Case "zktSymbolAirOut2"
                                    .intType = Zukei.ZukeiType.zktSymbolAirOut2
                                Case "zktSymbolAirIn2"
                                    .intType = Zukei.ZukeiType.zktSymbolAirIn2
                                Case "zktSymbolAirOut3"
                                    .intType = Zukei.ZukeiType.zktSymbolAirOut3
                                Case "zktSymbolAirIn3"
                                    .intType = Zukei.ZukeiType.zktSymbolAirIn3
                                Case "zktSymbolChanber"
                                    .intType = Zukei.ZukeiType.zktSymbolChanber
                                Case "zktBezier"
                                    .intType = Zukei.ZukeiType.zktBezier
                                Case "zktBezier3"
                                    .intType = Zukei.ZukeiType.zktBezier3
                                Case "zktRangeArea"
                                    .intType = Zukei.ZukeiType.zktRangeArea
                                Case "zktRatio"
                                    .intType = Zukei.ZukeiType.zktRatio
                                Case "zktSymbolDuctConn"
                                    .intType = Zukei.ZukeiType.zktSymbolDuctConn
                                Case "zktSymbolDamper"
                                    .intType = Zukei.ZukeiType.zktSymbolDamper
                            End Select
                            ' Applies the same blank-to-empty rule for Strings as the first pass.
                            If Trim(gdbRD.Item("Strings").ToString) = "" Then
                                .strStrings = ""                                                '文字列
                            Else
                                .strStrings = gdbRD.Item("Strings").ToString                    '文字列
                            End If
                            .lngValue1 = gdbRD.Item("Value1").ToString                          '値その他１
                            .lngValue2 = gdbRD.Item("Value2").ToString                          '値その他２
                            .lngValue3 = gdbRD.Item("Value3").ToString                          '値その他３
                            .lngValue4 = gdbRD.Item("Value4").ToString                          '値その他４
                            .lngValue5 = gdbRD.Item("Value5").ToString                          '値その他5
                            .lngValue6 = gdbRD.Item("Value6").ToString                          '値その他6
                            .lngValue7 = gdbRD.Item("Value7").ToString                          '値その他7
                            .lngValue8 = gdbRD.Item("Value8").ToString                          '値その他8
                            .sngValue9 = CSngSafty(gdbRD.Item("Value9").ToString)               '値その他９
                            If .sngValue9 = 0 Then
                                .sngValue9 = 1
                            End If
                            .lngGroopNo = CLngSafty(gdbRD.Item("GroopNo").ToString)             'グループ
                            .lngKikiType = CLngSafty(gdbRD.Item("KikiType").ToString)           '機器タイプ
                            .lngDsize = CLngSafty(gdbRD.Item("Dsize").ToString)                 'D寸法値
                            .lngDsizePos = CLngSafty(gdbRD.Item("DsizePos").ToString)           'D寸法位置
                            .strKigou = gdbRD.Item("Kigou").ToString                            '機器記号
                            .lngKigouPos = CLngSafty(gdbRD.Item("KigouPos").ToString)           '機器記号位置
                            .strHinban = gdbRD.Item("Hinban").ToString                          '品番
                            .lngRoomID = CLngSafty(gdbRD.Item("RoomID").ToString)               '室ID
                            .lngRoomIDSub = CLngSafty(gdbRD.Item("RoomIDSub").ToString)         '室ID枝番
                            .strColorCodeName = gdbRD.Item("ColorCodeName").ToString            '色名称
                            .KigouMove = gdbRD.Item("KigouMove").ToString
                            .KigouX = gdbRD.Item("KigouX").ToString
                            .KigouY = gdbRD.Item("KigouY").ToString
                            ' Ratio rows are not added here because the first pass already added
                            ' every zktRatio row, so adding them again would duplicate them. Range
                            ' areas are not added anywhere in this method. Neither type is
                            ' recorded in the key arrays.
                            If .intType = Zukei.ZukeiType.zktRangeArea Then
                            ElseIf .intType = Zukei.ZukeiType.zktRatio Then
                            Else
                                colZukeis.Add(ZukeiWork)

                                ' Only the equipment groups record keys, and only for rows that
                                ' were actually added. A 302nd kept row in one group would index
                                ' past slot 300 and throw IndexOutOfRangeException.
                                If k = 3 Or k = 4 Then
                                    lngKikiID(Autonumber) = CLngSafty(gdbRD.Item("RoomID").ToString)
                                    lngKikiIDSub(Autonumber) = CLngSafty(gdbRD.Item("RoomIDSub").ToString)
                                    ' The row's ZumenType is kept as the third key, and the
                                    ' follow-up query matches ZumenType against it.
                                    lngKikiType(Autonumber) = CLngSafty(gdbRD.Item("ZumenType").ToString)
                                    Autonumber = Autonumber + 1
                                End If
                            End If
                        End With
                        ZukeiWork = Nothing
                    End If
                Loop
                ' The group reader must be closed here, before the per-equipment queries below
                ' reuse gcmd.
                gdbRD.Close()

                iKagen = 0
                If Autonumber > 0 Then
                    'IDの最大を数えて、一つずつ相当する機器を追加
                    For i = 0 To Autonumber - 1
                        ' Duplicate suppression starts over for each key, so only consecutive
                        ' identical shapes inside one key's result set are dropped, never shapes
                        ' across different keys.
                        iKagen = 0            '重なりパターンのカウンター
                        ZukeiWorkPre = Nothing
                        '重なり探し
                        gcmd.CommandText = "select * from tblZukei WHERE RoomID=" & lngKikiID(i) & " AND RoomIDSub=" & lngKikiIDSub(i) & " AND ZumenType=" & lngKikiType(i) & " AND KikiType>2 ORDER BY ZumenID,ZumenType,KikiType,ZukeiType,Value1,Value2"
                        ' The keys are joined into the SQL as plain integers; for example RoomID
                        ' 12, RoomIDSub 3 and ZumenType 2 give "RoomID=12 AND RoomIDSub=3 AND
                        ' ZumenType=2". KikiType>2 keeps these child rows apart from the KikiType
                        ' 1 and 2 rows loaded by the group query. The ORDER BY begins with the six
                        ' columns chkZukeiSame compares, so identical shapes arrive next to each
                        ' other and one comparison with the previous shape finds them.
                        gdbRD = gcmd.ExecuteReader
                        Do While gdbRD.Read
                            If gdbRD.Item("ZukeiType").ToString = "zktBackground" Then

                            Else
                                'データ格納
                                ZukeiWork = New Zukei                                                   '図形
                                With ZukeiWork
                                    .ZumenID = CLngSafty(gdbRD.Item("ZumenID").ToString)                '図面ID
                                    .ZumenType = CLngSafty(gdbRD.Item("ZumenType").ToString)            '図面タイプ
                                    ' This mapping must match the group-loop mapping and the
                                    ' reverse mapping in UpdateZukeiData04; otherwise a saved
                                    ' shape would load back as a different type.
                                    Select Case gdbRD.Item("ZukeiType").ToString                        '図形タイプ
                                        Case "zktSymbolFan"
                                            .intType = Zukei.ZukeiType.zktSymbolFan
                                        Case "zktSymbolFan2"
                                            .intType = Zukei.ZukeiType.zktSymbolFan2
                                        Case "zktSymbolFan3"
                                            .intType = Zukei.ZukeiType.zktSymbolFan3
                                        Case "zktSymbolFan4"
                                            .intType = Zukei.ZukeiType.zktSymbolFan4
                                        Case "zktSymbolFan5"
                                            .intType = Zukei.ZukeiType.zktSymbolFan5
                                        Case "zktSymbolFan6"
                                            .intType = Zukei.ZukeiType.zktSymbolFan6
                                        Case "zktSymbolFan7"
                                            .intType = Zukei.ZukeiType.zktSymbolFan7
                                        Case "zktSymbolFan8"
                                            .intType = Zukei.ZukeiType.zktSymbolFan8
                                        Case "zktSymbolFan9"
                                            .intType = Zukei.ZukeiType.zktSymbolFan9
                                        Case "zktSymbolVent0"
                                            .intType = Zukei.ZukeiType.zktSymbolVent0
                                        Case "zktSymbolVent1"
                                            .intType = Zukei.ZukeiType.zktSymbolVent1
                                        Case "zktSymbolVent2"
                                            .intType = Zukei.ZukeiType.zktSymbolVent2
                                        Case "zktLabel"
                                            .intType = Zukei.ZukeiType.zktLabel
                                        Case "zktBox"
                                            .intType = Zukei.ZukeiType.zktBox
                                        Case "zktFillBox"
                                            .intType = Zukei.ZukeiType.zktFillBox
                                        Case "zktBoxNonArea"
                                            .intType = Zukei.ZukeiType.zktBoxNonArea
                                        Case "zktFillBoxRange"
                                            .intType = Zukei.ZukeiType.zktFillBoxRange
                                        Case "zktFillBoxGril"
                                            .intType = Zukei.ZukeiType.zktFillBoxGril
                                        Case "zktFillBoxNetu"
                                            .intType = Zukei.ZukeiType.zktFillBoxNetu
                                        Case "zktFillBoxQhi"
                                            .intType = Zukei.ZukeiType.zktFillBoxQhi
                                        Case "zktFillBox30"
                                            .intType = Zukei.ZukeiType.zktFillBox30
                                        Case "zktSymbolNano"
                                            .intType = Zukei.ZukeiType.zktSymbolNano
                                        Case "zktLine"
                                            .intType = Zukei.ZukeiType.zktLine
                                        Case "zktPicture"
                                            .intType = Zukei.ZukeiType.zktPicture
                                        Case "zktText"
                                            .intType = Zukei.ZukeiType.zktText
                                        Case "zktSymbolMainUnit"
                                            .intType = Zukei.ZukeiType.zktSymbolMainUnit
                                        Case "zktSymbolMainUnit2"
                                            .intType = Zukei.ZukeiType.zktSymbolMainUnit2
                                        Case "zktSymbolJUnit"
                                            .intType = Zukei.ZukeiType.zktSymbolJUnit
                                        Case "zktSymbolHoodSp"
                                            .intType = Zukei.ZukeiType.zktSymbolHoodSp
                                        Case "zktSymbolHoodEx"
                                            .intType = Zukei.ZukeiType.zktSymbolHoodEx
                                        Case "zktSymbolVentBox"
                                            .intType = Zukei.ZukeiType.zktSymbolVentBox
                                        Case "zktSymbolYKan"
                                            .intType = Zukei.ZukeiType.zktSymbolYKan
                                        Case "zktSymbolKKan"
                                            .intType = Zukei.ZukeiType.zktSymbolKKan
                                        Case "zktSymbolFloorConnO"
                                            .intType = Zukei.ZukeiType.zktSymbolFloorConnOut
                                        Case "zktSymbolFloorConnI"
                                            .intType = Zukei.ZukeiType.zktSymbolFloorConnIn
                                        Case "zktSymbolAirOut"
                                            .intType = Zukei.ZukeiType.zktSymbolAirOut
                                        Case "zktSymbolAirIn"
                                            .intType = Zukei.ZukeiType.zktSymbolAirIn
                                        Case "zktSymbolAirOut2"
                                            .intType = Zukei.ZukeiType.zktSymbolAirOut2
                                        Case "zktSymbolAirIn2"
                                            .intType = Zukei.ZukeiType.zktSymbolAirIn2
                                        Case "zktSymbolAirOut3"
                                            .intType = Zukei.ZukeiType.zktSymbolAirOut3
                                        Case "zktSymbolAirIn3"
                                            .intType = Zukei.ZukeiType.zktSymbolAirIn3
                                        Case "zktSymbolChanber"
                                            .intType = Zukei.ZukeiType.zktSymbolChanber
                                        Case "zktBezier"
                                            .intType = Zukei.ZukeiType.zktBezier
                                        Case "zktRangeArea"
                                            .intType = Zukei.ZukeiType.zktRangeArea
                                        Case "zktRatio"
                                            .intType = Zukei.ZukeiType.zktRatio
                                        Case "zktBezier3"
                                            .intType = Zukei.ZukeiType.zktBezier3
                                        Case "zktSymbolDuctConn"
                                            .intType = Zukei.ZukeiType.zktSymbolDuctConn
                                        Case "zktSymbolDamper"
                                            .intType = Zukei.ZukeiType.zktSymbolDamper
                                    End Select
                                    If Trim(gdbRD.Item("Strings").ToString) = "" Then
                                        .strStrings = ""                                                '文字列
                                    Else
                                        .strStrings = gdbRD.Item("Strings").ToString                    '文字列
                                    End If
                                    .lngValue1 = gdbRD.Item("Value1").ToString                          '値その他１
                                    .lngValue2 = gdbRD.Item("Value2").ToString                          '値その他２
                                    .lngValue3 = gdbRD.Item("Value3").ToString                          '値その他３
                                    .lngValue4 = gdbRD.Item("Value4").ToString                          '値その他４
                                    .lngValue5 = gdbRD.Item("Value5").ToString                          '値その他5
                                    .lngValue6 = gdbRD.Item("Value6").ToString                          '値その他6
                                    .lngValue7 = gdbRD.Item("Value7").ToString                          '値その他7
                                    .lngValue8 = gdbRD.Item("Value8").ToString                          '値その他8
                                    .sngValue9 = CSngSafty(gdbRD.Item("Value9").ToString)               '値その他９
                                    If .sngValue9 = 0 Then
                                        .sngValue9 = 1
                                    End If
                                    .lngGroopNo = CLngSafty(gdbRD.Item("GroopNo").ToString)             'グループ
                                    .lngKikiType = CLngSafty(gdbRD.Item("KikiType").ToString)           '機器タイプ
                                    .lngDsize = CLngSafty(gdbRD.Item("Dsize").ToString)                 'D寸法値
                                    .lngDsizePos = CLngSafty(gdbRD.Item("DsizePos").ToString)           'D寸法位置
                                    .strKigou = gdbRD.Item("Kigou").ToString                            '機器記号
                                    .lngKigouPos = CLngSafty(gdbRD.Item("KigouPos").ToString)           '機器記号位置
                                    .strHinban = gdbRD.Item("Hinban").ToString                          '品番
                                    .lngRoomID = CLngSafty(gdbRD.Item("RoomID").ToString)               '室ID
                                    .lngRoomIDSub = CLngSafty(gdbRD.Item("RoomIDSub").ToString)         '室ID枝番
                                    .strColorCodeName = gdbRD.Item("ColorCodeName").ToString            '色名称
                                    .KigouMove = gdbRD.Item("KigouMove").ToString
                                    .KigouX = gdbRD.Item("KigouX").ToString
                                    .KigouY = gdbRD.Item("KigouY").ToString
                                    ' Ratio and range-area rows are skipped before the duplicate
                                    ' check, so they never count in iKagen and never become the
                                    ' predecessor.
                                    If .intType = Zukei.ZukeiType.zktRangeArea Then
                                    ElseIf .intType = Zukei.ZukeiType.zktRatio Then
                                    Else
                                        ' The first kept shape for a key is added with no
                                        ' comparison and becomes the reference for the next one.
                                        If iKagen = 0 Then
                                            colZukeis.Add(ZukeiWork)
                                            ZukeiWorkPre = ZukeiWork
                                            iKagen = iKagen + 1
                                        Else
                                            '同じかどうか
                                            If chkZukeiSame(ZukeiWork, ZukeiWorkPre) = 1 Then
                                            Else
                                                ' Example: the previous shape has ZumenID 1, type
                                                ' zktLine, Value1 10 and Value2 20. A next row equal
                                                ' in all six compared fields but with a different
                                                ' Value3 is skipped, while one with Value2 21 is
                                                ' added and becomes the new predecessor. A run A, A,
                                                ' A therefore keeps only its first A.
                                                colZukeis.Add(ZukeiWork)
                                                ZukeiWorkPre = ZukeiWork
                                                iKagen = iKagen + 1
                                            End If
                                        End If
                                    End If
                                End With
                                ZukeiWork = Nothing
                            End If
                        Loop
                        ' Each key's reader is closed before the next key's query runs on gcmd.
                        gdbRD.Close()
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inserts one tblZukei row per object in mcolZukeis, not in whatever collection was passed to
    ''' ReadZukeiData04. It neither deletes nor updates existing rows, so calling it twice on the
    ''' same collection inserts every shape twice. It returns True once the last insert has run; a
    ''' failing ExecuteNonQuery throws out of the loop instead of returning False.
    ''' </summary>
    Public Function UpdateZukeiData04() As Boolean
        ' Declared outside the loop and changed only by a matching Case. An intType with no Case,
        ' such as zktScaleArea, zktRoomArea, zktExceptionArea or zktRangeArea, therefore keeps the
        ' previous item's name, or "" for the first item.
        Dim strZukeiType As String = ""
        Dim strStrings As String
        Dim ZukeiWork As Zukei          '図形ワーク

        UpdateZukeiData04 = False
        For Each ZukeiWork In mcolZukeis
            ' ZukeiTypeの置き換え
            Select Case ZukeiWork.intType
                Case Zukei.ZukeiType.zktBackground
                    strZukeiType = "zktBackground"
                Case Zukei.ZukeiType.zktSymbolFan
                    strZukeiType = "zktSymbolFan"
                Case Zukei.ZukeiType.zktSymbolFan2
                    strZukeiType = "zktSymbolFan2"
                Case Zukei.ZukeiType.zktSymbolFan3
                    strZukeiType = "zktSymbolFan3"
                Case Zukei.ZukeiType.zktSymbolFan4
                    strZukeiType = "zktSymbolFan4"
                Case Zukei.ZukeiType.zktSymbolFan5
                    strZukeiType = "zktSymbolFan5"
                Case Zukei.ZukeiType.zktSymbolFan6
                    strZukeiType = "zktSymbolFan6"
                Case Zukei.ZukeiType.zktSymbolFan7
                    strZukeiType = "zktSymbolFan7"
                Case Zukei.ZukeiType.zktSymbolFan8
                    strZukeiType = "zktSymbolFan8"
                Case Zukei.ZukeiType.zktSymbolFan9
                    strZukeiType = "zktSymbolFan9"
                Case Zukei.ZukeiType.zktSymbolVent0
                    strZukeiType = "zktSymbolVent0"
                Case Zukei.ZukeiType.zktSymbolVent1
                    strZukeiType = "zktSymbolVent1"
                Case Zukei.ZukeiType.zktSymbolVent2
                    strZukeiType = "zktSymbolVent2"
                Case Zukei.ZukeiType.zktLabel
                    strZukeiType = "zktLabel"
                Case Zukei.ZukeiType.zktBox
                    strZukeiType = "zktBox"
                Case Zukei.ZukeiType.zktFillBox
                    strZukeiType = "zktFillBox"
                Case Zukei.ZukeiType.zktBoxNonArea
                    strZukeiType = "zktBoxNonArea"
                Case Zukei.ZukeiType.zktFillBoxRange
                    strZukeiType = "zktFillBoxRange"
                Case Zukei.ZukeiType.zktFillBoxGril
                    strZukeiType = "zktFillBoxGril"
                Case Zukei.ZukeiType.zktFillBoxNetu
                    strZukeiType = "zktFillBoxNetu"
                Case Zukei.ZukeiType.zktFillBoxQhi
                    strZukeiType = "zktFillBoxQhi"
                Case Zukei.ZukeiType.zktFillBox30
                    strZukeiType = "zktFillBox30"
                Case Zukei.ZukeiType.zktSymbolNano
                    strZukeiType = "zktSymbolNano"
                Case Zukei.ZukeiType.zktLine
                    strZukeiType = "zktLine"
                Case Zukei.ZukeiType.zktPicture
                    strZukeiType = "zktPicture"
                Case Zukei.ZukeiType.zktText
                    strZukeiType = "zktText"
                Case Zukei.ZukeiType.zktSymbolMainUnit
                    strZukeiType = "zktSymbolMainUnit"
                Case Zukei.ZukeiType.zktSymbolMainUnit2
                    strZukeiType = "zktSymbolMainUnit2"
                Case Zukei.ZukeiType.zktSymbolJUnit
                    strZukeiType = "zktSymbolJUnit"
                Case Zukei.ZukeiType.zktSymbolHoodSp
                    strZukeiType = "zktSymbolHoodSp"
                Case Zukei.ZukeiType.zktSymbolHoodEx
                    strZukeiType = "zktSymbolHoodEx"
                Case Zukei.ZukeiType.zktSymbolVentBox
                    strZukeiType = "zktSymbolVentBox"
                Case Zukei.ZukeiType.zktSymbolYKan
                    strZukeiType = "zktSymbolYKan"
                Case Zukei.ZukeiType.zktSymbolKKan
                    strZukeiType = "zktSymbolKKan"
                Case Zukei.ZukeiType.zktSymbolFloorConnOut
                    strZukeiType = "zktSymbolFloorConnO"
                Case Zukei.ZukeiType.zktSymbolFloorConnIn
                    strZukeiType = "zktSymbolFloorConnI"
                Case Zukei.ZukeiType.zktSymbolAirOut
                    strZukeiType = "zktSymbolAirOut"
                Case Zukei.ZukeiType.zktSymbolAirIn
                    strZukeiType = "zktSymbolAirIn"
                Case Zukei.ZukeiType.zktSymbolAirOut2
                    strZukeiType = "zktSymbolAirOut2"
                Case Zukei.ZukeiType.zktSymbolAirIn2
                    strZukeiType = "zktSymbolAirIn2"
                Case Zukei.ZukeiType.zktSymbolAirOut3
                    strZukeiType = "zktSymbolAirOut3"
                Case Zukei.ZukeiType.zktSymbolAirIn3
                    strZukeiType = "zktSymbolAirIn3"
                Case Zukei.ZukeiType.zktSymbolChanber
                    strZukeiType = "zktSymbolChanber"
                Case Zukei.ZukeiType.zktBezier
                    strZukeiType = "zktBezier"
                Case Zukei.ZukeiType.zktBezier3
                    strZukeiType = "zktBezier3"
                Case Zukei.ZukeiType.zktSymbolDuctConn
                    strZukeiType = "zktSymbolDuctConn"
                Case Zukei.ZukeiType.zktSymbolDamper
                    strZukeiType = "zktSymbolDamper"
                Case Zukei.ZukeiType.zktRatio
                    strZukeiType = "zktRatio"

            End Select
            ' Keeps the same rule as the reader, so a 0 never reaches the Value9 column from this
            ' path.
            If ZukeiWork.sngValue9 = 0 Then
                ZukeiWork.sngValue9 = 1
            End If
            ' Strings is bound as a parameter below, so its text needs no quoting in the SQL.
            strStrings = ZukeiWork.strStrings
            '記号と品番は重複データになるので、最初の１つはセットしない
            ZukeiWork.strKigou = ""

            ' Clearing strKigou above changes the object inside mcolZukeis itself, so after this
            ' call every item has an empty strKigou. The shared command is reused on every pass;
            ' without Clear, parameters would pile up (2, 4, 6 …) and the positional markers would
            ' bind the wrong values.
            gcmd.Parameters.Clear()
            ' With no column list, the 27 values must follow the table's column order exactly:
            ' ZumenID, ZumenType, type name, Strings marker, Value1–Value9, GroopNo, KikiType,
            ' Dsize, DsizePos, Kigou, KigouPos, Hinban marker, RoomID, RoomIDSub, then a single
            ' space and four zeros. strColorCodeName, KigouMove, KigouX and KigouY are not
            ' written; those literals fill the last positions instead.
            gcmd.CommandText = "INSERT INTO tblZukei values(" & ZukeiWork.ZumenID & "," & ZukeiWork.ZumenType & ",'" & _
                strZukeiType & "',?," & ZukeiWork.lngValue1 & "," & ZukeiWork.lngValue2 & "," & ZukeiWork.lngValue3 & "," & _
                ZukeiWork.lngValue4 & "," & ZukeiWork.lngValue5 & "," & ZukeiWork.lngValue6 & "," & ZukeiWork.lngValue7 & "," & _
                ZukeiWork.lngValue8 & "," & ZukeiWork.sngValue9 & "," & ZukeiWork.lngGroopNo & "," & ZukeiWork.lngKikiType & "," & _
                ZukeiWork.lngDsize & "," & ZukeiWork.lngDsizePos & ",'" & ZukeiWork.strKigou & "'," & ZukeiWork.lngKigouPos & ",?," & _
                ZukeiWork.lngRoomID & "," & ZukeiWork.lngRoomIDSub & ",' '," & _
                0 & "," & 0 & "," & 0 & "," & 0 & ")"
            ' The ? markers are filled by position, in the order parameters are added, so Strings
            ' must be added before Hinban. If(x, "") turns a Nothing string into "", so neither
            ' marker receives Nothing.
            gcmd.Parameters.AddWithValue("@Strings", If(strStrings, ""))
            gcmd.Parameters.AddWithValue("@Hinban", If(ZukeiWork.strHinban, ""))
            gcmd.ExecuteNonQuery()
        Next
        UpdateZukeiData04 = True
    End Function

    '同じ内容の図形かどうか
    '  戻り：1内容が同じ
    '　　　:0内容が異なる
    '同じだったら、前回とマージして処理をキャンセルする
    Private Function chkZukeiSame(ByVal ZukeiWork As Zukei, ByVal ZukeiWorkPre As Zukei) As Short
        ' Compares six fields in a fixed order and returns 0 at the first difference; reaching the
        ' end returns 1. Value3 to Value9, the strings, group and room fields are not compared, so
        ' shapes that differ only there count as the same. ZukeiWorkPre must not be Nothing, and
        ' the caller only calls this once iKagen > 0, when a predecessor exists. Nothing is merged
        ' here: on 1 the caller just skips adding the new shape.
        chkZukeiSame = 0
        If ZukeiWork.ZumenID <> ZukeiWorkPre.ZumenID Then                   '図面ID
            Exit Function
        End If
        If ZukeiWork.ZumenType <> ZukeiWorkPre.ZumenType Then               '図面タイプ
            Exit Function
        End If
        If ZukeiWork.lngKikiType <> ZukeiWorkPre.lngKikiType Then           '機器タイプ
            Exit Function
        End If
        If ZukeiWork.intType <> ZukeiWorkPre.intType Then                   '図形タイプ
            Exit Function
        End If
        If ZukeiWork.lngValue1 <> ZukeiWorkPre.lngValue1 Then               '値その他１
            Exit Function
        End If
        If ZukeiWork.lngValue2 <> ZukeiWorkPre.lngValue2 Then               '値その他２
            Exit Function
        End If
        ' Reached only when all six fields match.
        chkZukeiSame = 1
    End Function

    '*********************************************************************************
    Friend Class Zukei
        ''' <summary>
        ''' The numbers here live only in memory. In this module the table stores the text names,
        ''' translated by the Select Case blocks, so renumbering an entry does not affect saved
        ''' rows, but renaming a stored text does.
        ''' </summary>
        Enum ZukeiType                          '図形タイプ
            zktBox = 0                          '四角形
            ''' <summary>
            ''' zktScaleArea, zktRoomArea and zktExceptionArea have no text mapping in either
            ''' direction in this module.
            ''' </summary>
            zktScaleArea = 1
            zktRoomArea = 2
            zktExceptionArea = 3
            zktBackground = 4                   '背景図面
            zktSymbolFan = 5
            zktSymbolFan2 = 6
            zktSymbolFan3 = 7
            zktSymbolFan4 = 8
            zktSymbolFan5 = 9
            zktSymbolFan6 = 10
            zktSymbolFan7 = 11
            zktSymbolFan8 = 12
            zktSymbolFan9 = 13
            zktSymbolVent0 = 14
            zktSymbolVent1 = 15
            zktSymbolVent2 = 16
            zktLabel = 17
            zktPicture = 18
            zktFillBox = 19
            zktFillBoxRange = 20
            zktFillBoxNetu = 21
            zktFillBoxQhi = 22
            zktFillBox30 = 23
            zktBoxNonArea = 24
            zktLine = 25
            zktText = 26
            zktSymbolMainUnit = 27
            zktSymbolMainUnit2 = 28
            zktSymbolHoodSp = 29
            zktSymbolHoodEx = 30
            zktSymbolVentBox = 31
            zktSymbolYKan = 32
            zktSymbolChanber = 33
            zktSymbolFloorConnOut = 34
            zktSymbolFloorConnIn = 35
            zktSymbolAirOut = 36
            zktSymbolAirIn = 37
            zktSymbolAirOut2 = 38
            zktSymbolAirIn2 = 39
            zktSymbolAirOut3 = 40
            zktSymbolAirIn3 = 41
            zktSymbolJUnit = 42
            zktBezier = 43
            zktRangeArea = 44
            zktRatio = 45
            zktBezier3 = 46
            zktFillBoxGril = 47
            zktSymbolKKan = 48
            zktSymbolDuctConn = 49
            zktSymbolDamper = 50
            ''' <summary>
            ''' Highest value in the enum; a new shape type needs a Case in all three read mappings
            ''' and in the write mapping to survive a round trip.
            ''' </summary>
            zktSymbolNano = 51

        End Enum
        '線種
        Enum ZukeiSubType
            ''' <summary>
            ''' The "h" duct variants sit 9 above their plain forms; for example zktDuct1 = 4 and
            ''' zktDuct1h = 13, and zktDuct9 = 12 and zktDuct9h = 21.
            ''' </summary>
            zktLineNormal = 1                   '直線の線種
            zktFatLine = 2
            zktArrow = 3
            zktDuct1 = 4
            zktDuct2 = 5
            zktDuct3 = 6
            zktDuct4 = 7
            zktDuct5 = 8
            zktDuct6 = 9
            zktDuct7 = 10
            zktDuct8 = 11
            zktDuct9 = 12
            zktDuct1h = 13
            zktDuct2h = 14
            zktDuct3h = 15
            zktDuct4h = 16
            zktDuct5h = 17
            zktDuct6h = 18
            zktDuct7h = 19
            zktDuct8h = 20
            zktDuct9h = 21
        End Enum
        ''' <summary>
        ''' ZumenID and ZumenType are Short while most other numeric fields are Integer, so they
        ''' only hold -32768 to 32767.
        ''' </summary>
        Public ZumenID As Short        '図面ID
        Public ZumenType As Short      '図面タイプ
        ''' <summary>
        ''' Holds a ZukeiType value as a Short. New objects start at 0, which is zktBox, and that is
        ''' also what an unmapped type text leaves behind.
        ''' </summary>
        Public intType As Short           '図形タイプ
        Public blnSelect As Boolean       '選択（マルチプルソート用）
        Public lngValue1 As Integer       '値1
        Public lngValue2 As Integer       '値2
        Public lngValue3 As Integer       '値3
        Public lngValue4 As Integer       '値4
        Public lngValue5 As Integer       '値5
        Public lngValue6 As Integer       '値6
        Public lngValue7 As Integer       '値7
        Public lngValue8 As Integer       '値8
        ''' <summary>
        ''' Every loader and the writer replace 0 with 1, so code that reads this field can rely on
        ''' it being non-zero after either path.
        ''' </summary>
        Public sngValue9 As Single        '値9
        Public strStrings As String       '文字列
        Public lngGroopNo As Integer      'グループ
        Public lngKikiType As Integer     '機器タイプ
        Public lngDsize As Integer        'D寸法値
        Public lngDsizePos As Integer     'D寸法表示位置
        ''' <summary>
        ''' UpdateZukeiData04 blanks this field in the object before inserting, while strHinban is
        ''' written unchanged.
        ''' </summary>
        Public strKigou As String         '機器記号
        Public lngKigouPos As Integer     '機器記号表示位置
        Public strHinban As String        '品番
        Public lngRoomID As Integer       '室ID
        Public lngRoomIDSub As Integer    '室ID枝番
        Public strColorCodeName As String '色名称
        ''' <summary>
        ''' KigouMove, KigouX and KigouY are loaded from their columns, but UpdateZukeiData04 writes
        ''' literal zeros in the final positions instead of these fields.
        ''' </summary>
        Public KigouMove As Integer       '機器記号移動
        Public KigouX As Integer          '記号移動X
        Public KigouY As Integer          '記号移動Y
        ''' <summary>
        ''' Neither the reader nor the writer touches this field, so it stays Nothing for objects
        ''' created in this module.
        ''' </summary>
        Public leadLoad As AxLEADLib.AxLEAD               '実体オブジェクト読込
        Public lngBezir3Cnt As Short      'ベジエカウンタ
        Public intPreType As Short
    End Class
End Module
