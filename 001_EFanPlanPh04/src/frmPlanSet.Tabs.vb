' Handles a change of the category tab: when the chosen tab matches the group of the currently
' selected plan, it runs that plan's button click again and moves focus to that button.
Option Strict Off
Option Explicit On
Partial Public Class frmPlanSet
    Inherits System.Windows.Forms.Form

    '*******************************************************************************
    '*  機能　：　基本タブの項目クリック
    '*  内容　：　選択された項目で違うコマンドボタンをクリックする(振分機能のみ)
    '*  備考：　「一個上に戻る」以外全て
    '*******************************************************************************
    Private Sub tabSyurui_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tabSyurui.SelectedIndexChanged
        Dim intKeitou As Short
        Dim i, j As Short

        intKeitou = CShort(tabSyurui.SelectedIndex)

        If gIni.intEcoMode = 0 Then
            ' Any error from clearing the plan preview to white is ignored, and normal error
            ' handling is restored right after.
            On Error Resume Next
            leadPlan.Fill(CUInt(RGB(255, 255, 255)))
            On Error GoTo 0
        End If

        ' The plan number's tens digit minus one gives its tab; for example, plan 23 gives
        ' Int(2.3) - 1 = 1, the second tab.
        If Int(mintSelectPlanNo / 10) - 1 = intKeitou Then
            '選択された系統とコマンドボタンの系統NOが同じ場合
            j = 0
            ' If none of the 18 entries matches, j stays 0 and the first button is used.
            For i = 0 To 17
                If mintSelectPlanNo = mtblPlanNo(i) Then
                    j = i
                    Exit For
                End If
            Next

            'コマンドボタン1〜全数のクリックイベント呼ぶ
            Call cmdPlan_11_Click(cmdPlan(j), New System.EventArgs())

            'コマンドボタンにフォーカス移動
            cmdPlan(j).Focus()

        End If
    End Sub
End Class
