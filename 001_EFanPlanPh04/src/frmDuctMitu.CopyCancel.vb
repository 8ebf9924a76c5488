' Cancel makes sure tblMituSitei holds a row before the form closes with a Cancel result. When the
' table is empty it inserts one and sets the tax display flag from the tax flag. Copy fills
' columns 10 and 11 of flexDuctList from a branch column pair and calls CalcDuctKin. It then
' clears columns 11–18 of flexNeedLen and adds each duct row's count times length into the
' flexNeedLen row with the same name, in the column chosen by its Dpos. Each cell it touches is
' coloured by comparing it with a paired column.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid


Partial Friend Class frmDuctMitu
    Inherits System.Windows.Forms.Form

#Region "メソッド 密度最適化実行ボタン２"
    'キャンセルボタンClick処理
    Private Sub cmdCansel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCansel.Click

        ' The query only tests whether any row exists, and the reader is closed on both branches.
        gcmd.CommandText = "select * from tblMituSitei"
        gdbRD = gcmd.ExecuteReader

        If gdbRD.HasRows() = False Then
            gdbRD.Close()
            ' Clearing parameters keeps earlier parameters off the INSERT.
            gcmd.Parameters.Clear()
            gcmd.CommandText = "INSERT INTO tblMituSitei (Tugite_FYVB) VALUES (0)"

            gcmd.ExecuteNonQuery()

            ' The display flag is reset only when a row was just inserted; otherwise both flags
            ' stay as they were.
            If gIni.intTaxFlg = 1 Then
                gIni.intTaxDispFlg = 1
            Else
                gIni.intTaxDispFlg = 0
            End If
        Else
            gdbRD.Close()
        End If

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub cmdCopy_Click(Sender As Object, ByVal e As System.EventArgs) Handles cmdCopy_1.Click, cmdCopy_0.Click
        Dim BranchTable As Short
        Dim intDuctBra As Short

        '風量上流側と下流側によって計算表を使い分ける用
        If Sender.name = "cmdCopy_0" Then ' 下流側
            BranchTable = 0
        Else ' 上流側
            BranchTable = 1
        End If

        '上流側ならブランチΔＰの入力テーブルは
        '下流側ならブランチΔＰの入力テーブルは
        If BranchTable = 0 Then
            intDuctBra = 6  '６台目
        Else
            intDuctBra = 8  '８台目
        End If

        Dim i, j As Short
        Dim intXXArrayPosition As Short = 0
        Dim intXXArrayGyo As Short
        Dim dblXXVokCalc As Single = 0
        Dim strLengthTable As String
        Dim strDpos As String
        Dim intLengthTable As Short
        Dim sngDuctLen As Single
        Dim intDuctData As Short

        'ダクト長・風量取り込み
        For i = 2 To flexDuctList.Rows.Count - 1
            flexDuctList(i, 10) = flexDuctList(i, intDuctBra)
            flexDuctList(i, 11) = flexDuctList(i, intDuctBra + 1)
        Next i

        'ΔＰダクトΔＰ計算
        Call CalcDuctKin()

        '枝別配置表クリア
        For i = 1 To flexNeedLen.Rows.Count - 1
            ' Columns 11–18 are the only columns the loop below writes, so each click starts those
            ' totals from empty.
            For j = 11 To 18
                flexNeedLen(i, j) = ""
            Next
        Next

        For intXXArrayGyo = 2 To flexDuctList.Rows.Count - 1
            strLengthTable = VB.Trim(flexDuctList(intXXArrayGyo, 0))
            strDpos = CStr(CIntSafty(flexDuctList(intXXArrayGyo, DuctListTextMatrixIndex.mcintList_Dpos)))
            sngDuctLen = CSngSafty(flexDuctList(intXXArrayGyo, DuctListTextMatrixIndex.mcintList_Len))
            intDuctData = CIntSafty(flexDuctList(intXXArrayGyo, DuctListTextMatrixIndex.mcintList_Dai3))

            '計算表の距離取得
            Select Case strDpos
                ' The comparison column is always 9 below the length column, e.g. Dpos 100 gives
                ' 16 and 7.
                Case "50" : intLengthTable = 18 : intXXArrayPosition = 9
                Case "100" : intLengthTable = 16 : intXXArrayPosition = 7
                Case "125" : intLengthTable = 15 : intXXArrayPosition = 6
                Case "150" : intLengthTable = 14 : intXXArrayPosition = 5
                Case "75" : intLengthTable = 17 : intXXArrayPosition = 8
                Case "200" : intLengthTable = 13 : intXXArrayPosition = 4
                Case "250" : intLengthTable = 12 : intXXArrayPosition = 3
                Case "300" : intLengthTable = 11 : intXXArrayPosition = 2
            End Select
            '計算表の距離取得終
            '必要高さに入力開始
            For i = 1 To flexNeedLen.Rows.Count - 1
                ' Only the first matching row is updated, and rows whose count is zero or less add
                ' nothing.
                If VB.Trim(flexNeedLen(i, 0)) = strLengthTable And intDuctData > 0 Then
                    ' This adds count times length to the cell's current value, e.g. 3 + 2 ×
                    ' 1.5 = 6.
                    sngDuctLen = CSngSafty(flexNeedLen(i, intLengthTable)) + intDuctData * sngDuctLen
                    flexNeedLen(i, intLengthTable) = sngDuctLen
                    ' sngDuctLen now holds the total: e.g. comparison 5 against total 6 gives
                    ' cyan, 7 against 6 gives pink.
                    dblXXVokCalc = CSngSafty(flexNeedLen(i, intXXArrayPosition))
                    If dblXXVokCalc = 0 And sngDuctLen = 0 Then
                        flexNeedLen.SetCellStyle(i, intLengthTable, "WhiteStyle")
                    ElseIf dblXXVokCalc > sngDuctLen Then
                        flexNeedLen.SetCellStyle(i, intLengthTable, "PinkStyle")
                    Else
                        flexNeedLen.SetCellStyle(i, intLengthTable, "CyanStyle")
                    End If
                    Exit For
                End If
            Next
        Next

    End Sub
#End Region


End Class
