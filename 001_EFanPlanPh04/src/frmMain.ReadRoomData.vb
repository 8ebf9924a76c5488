Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '=========================================================================
    '   処 理 名 : SetCode
    '   機能説明 : コード設定マスタ(CodeIndexD)の指定コードをリストに設定する
    '   引    数 : strSyu = Code1, strField = 表示する列, objTarget = 設定先リスト
    '   備    考 : 階・部屋タイプのリスト（InitiailizeControl）
    '             SetCodeFigureforList(basFigure)と同じ検索なので、そのまま使う
    '=========================================================================
    Private Sub SetCode(ByVal strSyu As String, ByVal strField As String, ByRef objTarget As System.Windows.Forms.ListBox)
        Call SetCodeFigureforList(strSyu, strField, objTarget)
    End Sub

    '=========================================================================
    '   処 理 名 : SetFlexZumen
    '   機能説明 : 図面情報(tblZumen)を図面リスト(flexZumen)に読み込む
    '   戻 り 値 : True = 図面あり / False = 図面なし
    '   備    考 : 列はZumenTextMatrixIndexの順（列名は接頭辞を除いた名前）。
    '             図面数はL_W.ZumenCnt（次へ/戻るの行き先）に入れる
    '=========================================================================
    Private Function SetFlexZumen() As Boolean
        Dim intCol As Short
        Dim intRow As Integer
        Dim intCnt As Short
        Dim strName As String

        With flexZumen
            ' Both rows and columns are cleared so each call rebuilds the grid from scratch;
            ' without this, a second call would add the same columns again.
            .Rows.Clear()
            .Columns.Clear()
            ' Every integer from SeqNumber through Scale_S must be a named member of
            ' ZumenTextMatrixIndex, because its name is turned into a column name.
            For intCol = ZumenTextMatrixIndex.gcintZumenIdx_SeqNumber To ZumenTextMatrixIndex.gcintZumenIdx_Scale_S
                ' Example: gcintZumenIdx_SeqNumber becomes the column SeqNumber, and that name is
                ' later used as the tblZumen field to read.
                strName = [Enum].GetName(GetType(ZumenTextMatrixIndex), intCol).Replace("gcintZumenIdx_", "")
                .Columns.Add(strName, strName)
            Next intCol
        End With

        intCnt = 0
        ' Sorting by SeqNumber fixes the grid order, so the Nth row in the grid is the Nth drawing
        ' in sequence.
        gcmd.CommandText = "select * from tblZumen order by SeqNumber"
        ' gdbRD is a shared reader, so it is closed below before any other query on gcmd opens a
        ' new one.
        gdbRD = gcmd.ExecuteReader()
        Do While gdbRD.Read()
            intRow = flexZumen.Rows.Add()
            For intCol = 0 To flexZumen.Columns.Count - 1
                ' The column name doubles as the field name, so tblZumen must hold a field for
                ' every column; ToString turns a database null into an empty string.
                flexZumen.Item(intCol, intRow).Value = gdbRD(flexZumen.Columns(intCol).Name).ToString
            Next intCol
            intCnt = intCnt + 1
        Loop
        gdbRD.Close()

        L_W.ZumenCnt = intCnt
        ' The result is True when at least one drawing row was read.
        SetFlexZumen = (intCnt > 0)
    End Function

    '=========================================================================
    '   処 理 名 : ReadRoomData
    '   機能説明 : 部屋データ(tblRoom)を面積集計用グリッドに読み込む
    '   引    数 : objTarget = 読込先(flexRoom、列はflexRoomTextMatrixIndex)
    '             intMode   = 0:全部屋（呼び出しは0のみ）
    '   備    考 : 読むのはCalcFloorが集計に使う列。ID列にはCalcFloorが階番号として
    '             使うFloorID、適用区分はReadRoomDataSenと同じ読み替え（0は共用1の51）、
    '             換気回数0はL_W.Vent。換気回数(再計算後)・気積・必要換気量は
    '             CalcFloor(CalcNeedQ)が書く
    '=========================================================================
    Private Sub ReadRoomData(ByRef objTarget As C1.Win.C1FlexGrid.C1FlexGrid, ByVal intMode As Short)
        Dim intRow As Integer
        Dim intApplyKbn As Short
        Dim intAreaNo As Short
        Dim strApply As String

        ' Shrinking the grid to one row drops all earlier data and keeps only row 0, so the first
        ' room lands in row 1.
        objTarget.Rows.Count = 1

        gcmd.CommandText = "select * from tblRoom order by SeqNumber"
        gdbRD = gcmd.ExecuteReader()
        Do While gdbRD.Read()
            ' The new row's index is the old row count, and setting Count one higher appends
            ' exactly that row.
            intRow = objTarget.Rows.Count
            objTarget.Rows.Count = intRow + 1

            '適用区分（CalcFloorの区分名：対象外/個別/共用/共用1～6）
            intApplyKbn = CIntSafty(gdbRD("ApplyKbn").ToString)
            ' Examples: 54 gives the label 共用4 and keeps the code 54. A 0 becomes code 51 with an
            ' empty label, or 対象外 when the room type is 機器設定なし. A 5 is labeled 共用1 but keeps the
            ' code 5. Codes 4, 50 and anything above 56 get an empty label.
            Select Case intApplyKbn
                Case 0
                    strApply = ""
                    If gdbRD("RoomType").ToString = "機器設定なし" Then strApply = "対象外"
                    intApplyKbn = 51
                Case 1
                    strApply = "対象外"
                Case 2
                    strApply = "個別"
                Case 3
                    strApply = "共用"
                Case 5, 51
                    strApply = "共用1"
                Case 52 To 56
                    strApply = "共用" & CStr(intApplyKbn - 50)
                Case Else
                    strApply = ""
            End Select

            'エリアNo（0はエリア1）
            intAreaNo = CIntSafty(gdbRD("AreaNo").ToString)
            ' A negative AreaNo is kept as it is; only 0 maps to area 1.
            If intAreaNo = 0 Then intAreaNo = 1

            With objTarget
                .Item(intRow, flexRoomTextMatrixIndex.Area) = intAreaNo
                .Item(intRow, flexRoomTextMatrixIndex.ID) = CIntSafty(gdbRD("FloorID").ToString)
                .Item(intRow, flexRoomTextMatrixIndex.ApplyKbnCode) = intApplyKbn
                .Item(intRow, flexRoomTextMatrixIndex.ApplyKbn) = strApply
                .Item(intRow, flexRoomTextMatrixIndex.Floor) = gdbRD("FloorNew").ToString
                .Item(intRow, flexRoomTextMatrixIndex.RoomName) = Trim(gdbRD("RoomName").ToString)
                .Item(intRow, flexRoomTextMatrixIndex.RoomAreaInputJou) = CDecSafty(gdbRD("RoomAreaInputJou").ToString)
                .Item(intRow, flexRoomTextMatrixIndex.RoomArea) = CDecSafty(gdbRD("RoomArea").ToString)
                .Item(intRow, flexRoomTextMatrixIndex.RoomHeight) = CDecSafty(gdbRD("RoomHeight").ToString)
                ' Only a stored value of exactly 1 gives True; 0, 2 or any other value gives
                ' False.
                .Item(intRow, flexRoomTextMatrixIndex.KikiType_0) = (CIntSafty(gdbRD("KikiType_0").ToString) = 1)
                .Item(intRow, flexRoomTextMatrixIndex.KikiType_1) = (CIntSafty(gdbRD("KikiType_1").ToString) = 1)
                .Item(intRow, flexRoomTextMatrixIndex.RoomType) = gdbRD("RoomType").ToString
                .Item(intRow, flexRoomTextMatrixIndex.Ventilation) = CDecSafty(gdbRD("Ventilation").ToString)
                ' The value written just above stays unless it parses to 0, in which case this
                ' overwrite leaves the default in the cell.
                If CDecSafty(gdbRD("Ventilation").ToString) = 0 Then
                    .Item(intRow, flexRoomTextMatrixIndex.Ventilation) = L_W.Vent
                End If
                .Item(intRow, flexRoomTextMatrixIndex.RoomCapacity) = CDecSafty(gdbRD("RoomCapacity").ToString)
                .Item(intRow, flexRoomTextMatrixIndex.RoomBlockID) = CIntSafty(gdbRD("RoomBlockID").ToString)
                .Item(intRow, flexRoomTextMatrixIndex.ZumenID) = CIntSafty(gdbRD("ZumenID").ToString)
                .Item(intRow, flexRoomTextMatrixIndex.ColorCode) = gdbRD("ColorCode").ToString
                .Item(intRow, flexRoomTextMatrixIndex.CalcType) = gdbRD("CalcType").ToString
                .Item(intRow, flexRoomTextMatrixIndex.RoomID) = CLngSafty(gdbRD("RoomID").ToString)
                ' Rows read here always carry sub ID 0.
                .Item(intRow, flexRoomTextMatrixIndex.RoomIDSub) = 0
                .Item(intRow, flexRoomTextMatrixIndex.MatArea) = CDecSafty(gdbRD("MatArea").ToString)
                '部屋ごとに1行（詳細行なし）
                .Item(intRow, flexRoomTextMatrixIndex.Syousai) = 0
            End With
        Loop
        ' Closing frees the shared reader for the next query on gcmd.
        gdbRD.Close()
    End Sub

    '=========================================================================
    '   処 理 名 : chkHanreiLabel
    '   機能説明 : 申請用/客先用プラン図に凡例ラベルがあるかを調べる
    '   備    考 : 凡例ラベルはProcessPageOutSelectが機器変更時に削除する図形
    '             （ZumenType 1/2、GroopNo 1～399）。ある時gintHanreiLabel_Chk=1
    '=========================================================================
    Private Sub chkHanreiLabel()
        ' The flag is reset first, so a 1 left by an earlier call does not survive when no label
        ' rows exist now.
        gintHanreiLabel_Chk = 0
        gcmd.CommandText = "select * from tblZukei WHERE (ZumenType=1 OR ZumenType=2) AND (GroopNo>0 and GroopNo<400)"
        gdbRD = gcmd.ExecuteReader()
        ' HasRows only tests whether a matching row exists; no row is read.
        If gdbRD.HasRows = True Then
            gintHanreiLabel_Chk = 1
        End If
        gdbRD.Close()
    End Sub

End Class
