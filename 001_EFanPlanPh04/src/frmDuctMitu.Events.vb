' Event handlers for a duct estimate form built on two C1FlexGrid tables: flexDuctList lists duct
' lines with quantity, unit price and diameter, and flexNeedLen holds lengths per diameter column
' set against required lengths. Load marks the form with Tag "Init", and the first Activated pass
' tidies flexNeedLen by hiding empty rows and unused column pairs before switching Tag to "START".
' Editing in flexDuctList is limited to column 10. BeforeEdit saves the old quantity in mintDai so
' that AfterEdit can refresh the amount, call CalcDuctKin, call SetTugite when the quantity
' changed, and shift the matching flexNeedLen cells by the difference. Option buttons call
' SetTugite(1) only once Tag reads "START".
Partial Friend Class frmDuctMitu
	Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        ' Each click flips the work grid between shown and hidden.
        If flexWork.Visible Then
            flexWork.Visible = False
        Else
            flexWork.Visible = True
        End If

    End Sub

    Private Sub flexNeedLen_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub frmDuctMitu_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim intCntCol As Short
        Dim intDispCol As Short
        Dim intFound As Short
        Dim intCntRow As Short


        ' Tag is "Init" only between Load and the end of this block, so the layout below runs on
        ' the first activation and not each time the user returns to the form.
        If Me.Tag = "Init" Then

            ' InitiailizeControl is skipped when the grid already has its 19 columns.
            If flexNeedLen.Cols.Count <> 19 Then
                '初期化
                InitiailizeControl()
            End If

            'Rem - 手入力データからの読み込み '追加2003/09/18
            If mintHandIndata = 1 Then
                lblHandIn.Visible = True
            Else
                lblHandIn.Visible = False
            End If

            '50用はダンパー排煙を表示しない
            If basFanPlanning.L_W.PlanNo < 50 Then
                lbletcFYVB.Visible = False
                Panel3.Visible = False
            End If


            '************************************************
            'ダクト長さ配列を走査してデータのある列を探す
            '************************************************
            intCntRow = 0
            'カレント列の初期化
            intCntCol = 0
            intFound = 0
            '行ごとに列を検査
            For intCntRow = 1 To flexNeedLen.Rows.Count - 1
                intFound = 0
                For intCntCol = 2 To 9
                    If basCommon.CSngSafty(flexNeedLen.Item(intCntRow, intCntCol)) > 0 Then
                        '1行目以降を総なめし値を探し、データがあればそこで抜ける
                        intFound = 1
                        Exit For
                    End If
                Next intCntCol
                'rowを繰り返し最後まで行っても値が無ければ非表示にする。
                If intFound = 0 Then
                    flexNeedLen.Rows.Item(intCntRow).HeightDisplay = 0 '表示高さ設定
                End If
            Next intCntRow
            '************************************************
            'ダクト長さ配列を走査してあれば表示する
            'これ以降も行なのでRowはそのまま
            '************************************************
            intDispCol = 0
            ' Columns 2, 3 and 4 are each paired with the column nine places to the right (11, 12,
            ' 13). When no data row has a positive value in the left column, both columns of the
            ' pair get width 0.
            intFound = 0
            '空気層
            intCntCol = 2
            '表示する最終行（空気層の列には空気層なフラグが立つことになっている）
            intDispCol = 11
            For intCntRow = 1 To flexNeedLen.Rows.Count - 1
                If basCommon.CSngSafty(flexNeedLen.Item(intCntRow, intCntCol)) > 0 Then
                    intFound = 1
                    Exit For
                End If
            Next intCntRow
            '空気層なし?
            If intFound = 0 Then
                flexNeedLen.Cols.Item(intCntCol).WidthDisplay = 0 '表示幅設定
                flexNeedLen.Cols.Item(intDispCol).WidthDisplay = 0 '表示幅設定
            End If
            '折り曲げ
            intFound = 0
            intCntCol = 3
            '表示する最終行（空気層の列には空気層なフラグが立つことになっている）
            intDispCol = 12
            For intCntRow = 1 To flexNeedLen.Rows.Count - 1
                If basCommon.CSngSafty(flexNeedLen.Item(intCntRow, intCntCol)) > 0 Then
                    intFound = 1
                    Exit For
                End If
            Next intCntRow
            '折り曲げなし?
            If intFound = 0 Then
                flexNeedLen.Cols.Item(intCntCol).WidthDisplay = 0 '表示幅設定
                flexNeedLen.Cols.Item(intDispCol).WidthDisplay = 0 '表示幅設定
            End If
            '扁平
            intFound = 0
            intCntCol = 4
            '表示する最終行（空気層の列には空気層なフラグが立つことになっている）
            intDispCol = 13
            For intCntRow = 1 To flexNeedLen.Rows.Count - 1
                If basCommon.CSngSafty(flexNeedLen.Item(intCntRow, intCntCol)) > 0 Then
                    intFound = 1
                    Exit For
                End If
            Next intCntRow
            If intFound = 0 Then
                flexNeedLen.Cols.Item(intCntCol).WidthDisplay = 0 '表示幅設定
                flexNeedLen.Cols.Item(intDispCol).WidthDisplay = 0 '表示幅設定
            End If

            '仮のフォーカス処理（for AFTER EDIT event）
            flexNeedLen.Col = 10
            flexNeedLen.Row = 0
            flexNeedLen.RowSel = flexNeedLen.Rows.Count - 1
            flexNeedLen_ClickEvent(flexNeedLen, New System.EventArgs())

            ' "START" keeps this block from running again and lets the option-button handler begin
            ' calling SetTugite.
            Me.Tag = "START"
        End If

    End Sub


    Private Sub frmDuctMitu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Tag = "Init"

    End Sub

    ''' <summary>
    ''' Only edits in column 10 are handled here; BeforeEdit already cancels edits in other columns
    ''' and rows.
    ''' </summary>
    Private Sub flexDuctList_AfterEdit1(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flexDuctList.AfterEdit
        Dim intCntCol As Short
        Dim intCnt As Short
        Dim intMit As Short
        Dim intNo3 As Short
        Dim strChange As String
        Dim lngSize As Integer
        Dim sngNeedLen As Single
        Dim sngScrt As Single
        Dim sngOne As Single
        Dim strKey As String

        ' -- 「3(寸法)」で編集が終わった場合
        If e.Col = 10 Then

            'Rem 桁数分の数字に補正する処理２００３／０９／１８
            intMit = CIntSafty(flexDuctList(e.Row, DuctListTextMatrixIndex.mcintList_Dai3))

            ' sngOne is the length of one duct on the edited row. It is used below to scale the
            ' needed-length change by quantity.
            sngOne = CSngSafty(flexDuctList(e.Row, DuctListTextMatrixIndex.mcintList_Len))

            Rem 桁数分の数字に補正する処理２００３／０９／０８
            lngSize = CLngSafty(flexDuctList(e.Row, DuctListTextMatrixIndex.mcintList_Tanka)) * intMit

            ' Column 11 shows unit price times the new quantity, for example 1200 × 3 shown as
            ' "3,600".
            flexDuctList(e.Row, 11) = Format(lngSize, "###,##0")

            '-----------------
            '要求ダクト長集計
            '-----------------
            Call CalcDuctKin()

            '-----------------
            ' 途中追加探し
            '-----------------
            ' 2000.9.6 +++++++++++++++++++++++++++++++
            If intMit <> mintDai Then
                ' mintDai was saved by BeforeEdit, so joints are recalculated only when the edit
                ' really changed the quantity; re-entering the same number skips it.
                Call SetTugite(1)
            End If
            ' -----------------------------------------
            '-----------------
            ' ダクト口径決定
            '-----------------
            strKey = Trim(CStr(flexDuctList(e.Row, 0)))
            ' The diameter goes through CIntSafty and back to text so it matches the cases below.
            ' For example, 150 picks flexNeedLen column 14 for the running length and column 5 for
            ' the required length, and every case keeps the two columns nine apart.
            strChange = CStr(CIntSafty(flexDuctList(e.Row, DuctListTextMatrixIndex.mcintList_Dpos)))

            Select Case strChange
                Case "50"
                    intCntCol = 18
                    intNo3 = 9
                Case "100"
                    intCntCol = 16
                    intNo3 = 7
                Case "125"
                    intCntCol = 15
                    intNo3 = 6
                Case "150"
                    intCntCol = 14
                    intNo3 = 5
                Case "75"
                    intCntCol = 17
                    intNo3 = 8
                Case "200"
                    intCntCol = 13
                    intNo3 = 4
                Case "250"
                    intCntCol = 12
                    intNo3 = 3
                Case "300"
                    intCntCol = 11
                    intNo3 = 2

            End Select

            ' Before this loop, sngOne holds one duct's length. Each row whose key matches
            ' gets the old quantity's share swapped for the new one. For example, cell 20, length
            ' 5, quantity 2 to 3 gives 20 − 10 + 15 = 25.
            For intCnt = 1 To flexNeedLen.Rows.Count - 1
                ' Matching is on the trimmed key in column 0, so every flexNeedLen row with the
                ' edited line's key is updated, not only the first.
                If Trim(flexNeedLen.Item(intCnt, 0)) = strKey Then
                    '現在値設定とBeforeデータの差分から変更量を求める
                    sngNeedLen = CSngSafty(flexNeedLen.Item(intCnt, intCntCol)) - (sngOne * mintDai) + (sngOne * intMit)

                    flexNeedLen.Item(intCnt, intCntCol) = sngNeedLen
                    '======================================
                    '当該ダクト要求長さデータとの比較
                    '======================================
                    sngScrt = CSngSafty(flexNeedLen.Item(intCnt, intNo3))
                    ' The new length is coloured against the required length: white when both are
                    ' zero, pink when the required length is larger, and cyan otherwise. For
                    ' example, a required length of 30 with 25 gives pink, and with 30 gives cyan.
                    If sngScrt = 0 And sngNeedLen = 0 Then
                        flexNeedLen.SetCellStyle(intCnt, CShort(intCntCol), "WhiteStyle")
                    ElseIf sngScrt > sngNeedLen Then
                        flexNeedLen.SetCellStyle(intCnt, CShort(intCntCol), "PinkStyle")
                    Else
                        flexNeedLen.SetCellStyle(intCnt, CShort(intCntCol), "CyanStyle")
                    End If

                End If
            Next

        End If ' -- ここまで「3(寸法)列」のAfterEdit

    End Sub

    ''' <summary>
    ''' Rows 0 and 1 are never editable, and neither is any row past intLEnd.
    ''' </summary>
    Private Sub flexDuctList_BeforeEdit1(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flexDuctList.BeforeEdit

        Select Case e.Row
            Case 0, 1  '「空気層・折り曲げ」のBeforeEdit
                e.Cancel = True
                Exit Sub
        End Select

        If e.Row > intLEnd Then
            e.Cancel = True
        Else

            Dim K As Integer
            ' AllowEditing is off while the cell is checked and back on at the end, so the grid
            ' stays editable for the next attempt.
            flexDuctList.AllowEditing = False

            K = e.Col
            ' Only column 10 may be edited. Before the edit starts, the current quantity is stored
            ' in mintDai so AfterEdit can remove the old share and add the new one.
            If K = 10 Then

                '-----------------------------
                ' 寸法が編集された時
                '-----------------------------
                mintDai = CIntSafty(flexDuctList(e.Row, DuctListTextMatrixIndex.mcintList_Dai3))

                e.Cancel = False
            Else
                e.Cancel = True
            End If

            flexDuctList.AllowEditing = True
        End If


    End Sub

    ''' <summary>
    ''' A single click on column 10 in a data row turns editing on; rows 0 and 1 are left alone.
    ''' </summary>
    Private Sub flexDuctList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexDuctList.Click

        Select Case flexDuctList.Row
            Case 0, 1
            Case Else
                Select Case flexDuctList.Col
                    Case 10
                        flexDuctList.AllowEditing = True
                End Select
        End Select

    End Sub

    Private Sub flexDuctList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexDuctList.DoubleClick
        ' A double-click turns editing on for any cell, but BeforeEdit still cancels everything
        ' outside column 10 and the allowed rows.
        flexDuctList.AllowEditing = True
    End Sub

    Private Sub optFYVB_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFYVB_0.CheckedChanged, optZai_0.CheckedChanged, optFYVB_1.CheckedChanged, optFYVB_2.CheckedChanged, optZai_1.CheckedChanged, optZai_2.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as for the one being set, so
        ' testing Checked makes one change call SetTugite only once.
        If sender.Checked = True Then
            ' Until Activated sets "START", this does nothing, so changes made before the first
            ' activation finishes do not call SetTugite.
            If Me.Tag = "START" Then
                Call SetTugite(1)
            End If
        End If

    End Sub

End Class
