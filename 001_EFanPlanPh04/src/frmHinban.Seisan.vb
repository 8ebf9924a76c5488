' Hides and shows rows of the flexKiki item list according to each row's SeisanFlg column and the
' two checkboxes chkSeisanFlg and chkSeisanFlg2, then keeps a suitable row selected and scrolled
' into view. DisplaySeisan first restores every data row to mintHinbanRowHeight. It can therefore
' be rerun whenever a checkbox changes, and rows hidden earlier reappear. A hidden row is one
' whose HeightDisplay is 0, and every later step treats a height above 0 as visible.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.VBMath
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports EFanPlanPh04.FanSort
Imports EFanPlanPh04.ExcelSheet
Imports EFanPlanPh04.PrintBlueprintCommbobox

Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' クラス名    :frmHinban()
    ' 機能概要    :品番一覧ダイアログクラス（モーダル版）
    ' 作成        :2006/05
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    ' 品番一覧の列
    Public Enum HinbanListIndex As Integer
        ''' <summary>
        ''' Column positions in flexKiki; row 0 is treated as the header, so data rows start at 1.
        ''' </summary>
        Kubun = 0
        Bikou = 1
        HinbanPN = 2
        HinName = 3
        Hinban_FD = 4
        Ami = 5
        Tanka = 6
        Color = 7
        Zaisitu = 8
        Keijyou = 9
        Youto = 10
        ''' <summary>
        ''' DisplaySeisan reads this column through CIntSafty. Values 1 and 2 can hide a row; any
        ''' other value leaves it shown.
        ''' </summary>
        SeisanFlg = 11
    End Enum

    ''-----------------------------------------------------------------------------
    ' 機能      : 生産終了チェックによる品番一覧の表示切替
    ' 返り値    : なし
    ' 機能説明  : 生産終了品／生産終了予定の行を非表示にし、表示位置を調整する
    ' 備考      : 生産終了対応 20150609
    ''-----------------------------------------------------------------------------
    Private Sub DisplaySeisan()

        Dim intRow As Short
        Dim i As Short
        Dim j As Short
        Dim intEndSeisanAmi As Short
        Dim intDispCount As Short

        i = 0
        j = 0
        ' The position is read from flexKiki, the same grid that all the hiding and moving below
        ' act on.
        intRow = Me.flexKiki.Row      '現在位置記録

        '●品番一覧にデータ行がない場合
        If Me.flexKiki.Rows.Count = 1 Then
        Else
            '現在位置が最大より大きい
            If intRow > Me.flexKiki.Rows.Count - 1 Then
                ' A Row past the end is pulled back to the last row, e.g. Row 50 with 40 rows
                ' becomes 39.
                intRow = Me.flexKiki.Rows.Count - 1
            End If
            '●品番一覧行数分ループ
            For i = 1 To Me.flexKiki.Rows.Count - 1

                ' Reset before testing, so a row hidden by an earlier call shows again once its
                ' checkbox is cleared.
                Me.flexKiki.Rows(i).HeightDisplay = mintHinbanRowHeight
                '－品番一覧フレックスグリッド【i 行,生産終了】
                Select Case CIntSafty(Me.flexKiki.Item(i, HinbanListIndex.SeisanFlg))

                    '－未設定の場合
                    Case 0
                        '処理なし

                        '－生産予定の場合
                    Case 1
                        '■生産終了品を除外するにチェックしている場合
                        '■生産終了予定を除外するにチェックしている場合
                        If chkSeisanFlg.Checked = True OrElse chkSeisanFlg2.Checked = True Then
                            '品番一覧フレックスグリッド【i 行】非表示
                            Me.flexKiki.Rows(i).HeightDisplay = 0
                            '－それ以外の場合
                        Else
                            '処理なし
                        End If

                        '－生産済の場合
                    Case 2
                        ' Flag 2 rows are hidden only by chkSeisanFlg2, while flag 1 rows are
                        ' hidden by either checkbox.
                        If chkSeisanFlg2.Checked = True Then
                            '品番一覧フレックスグリッド【i 行】非表示
                            Me.flexKiki.Rows(i).HeightDisplay = 0
                            '－それ以外の場合
                        Else
                            '処理なし
                        End If

                End Select
            Next i

            '●表示される品番が１件でもあるか確認
            intEndSeisanAmi = 0
            ' Stops at the first row taller than 0; intEndSeisanAmi stays 0 only when every data
            ' row is hidden.
            If Me.flexKiki.Rows.Count > 1 Then
                '品番一覧行数分ループ
                For i = 1 To Me.flexKiki.Rows.Count - 1
                    '－高さ>0なら表示される品番が１件でもある
                    If Me.flexKiki.Rows(i).HeightDisplay > 0 Then
                        intEndSeisanAmi = 1
                        Exit For

                        '－それ以外の場合
                    Else
                        '処理なし

                    End If
                Next i
            End If

            '●対象品番ない時msg 出力
            If intEndSeisanAmi = 0 Then
                ' Returns with all rows still hidden and the selection unchanged, asking the user
                ' to clear the checkboxes.
                MsgBox("「" & "生産終了品を除外する" & "」「" & "生産終了予定を除外する" & "」" & vbCrLf & _
                        " のチェックによって品番一覧に表示される品番がありません。" & vbCrLf & _
                        "チェックをはずしてください。", _
                                   MsgBoxStyle.Information, "生産終了チェック確認")
                Exit Sub
            End If

            '■対象行が非表示になっている場合
            If Me.flexKiki.Rows(intRow).HeightDisplay = 0 Then

                '●最初に表示されている行へ移動
                For i = 1 To Me.flexKiki.Rows.Count - 1
                    '－高さ>0の最初の行を記録してぬける
                    If Me.flexKiki.Rows(i).HeightDisplay > 0 Then
                        ' When the remembered row has been hidden, selects the first visible row
                        ' and scrolls it to the top.
                        Me.flexKiki.Row = i
                        Me.flexKiki.TopRow = i
                        Exit For
                    End If
                Next
            Else
                '●対象行に移動
                Me.flexKiki.Row = intRow

                '－対象行までの表示行数を数える
                intDispCount = 0
                ' Counts the visible rows from 1 up to and including intRow.
                For i = 1 To intRow
                    If Me.flexKiki.Rows(i).HeightDisplay > 0 Then
                        intDispCount = intDispCount + 1
                    End If
                Next i

                '－先頭行を設定
                If intDispCount - 8 > 1 Then
                    ' The count of visible rows is used directly as the TopRow index, putting the
                    ' selection about eight rows below the top. For example, 15 visible rows gives
                    ' TopRow 7, and 9 or fewer gives TopRow 1.
                    Me.flexKiki.TopRow = intDispCount - 8
                Else
                    Me.flexKiki.TopRow = 1
                End If
            End If
        End If

    End Sub

End Class
