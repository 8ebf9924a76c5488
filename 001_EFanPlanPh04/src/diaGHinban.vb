''' <summary>
''' Warns that the grill selected for part number mstrHinban differs from the bundled grill, and
''' returns the user's choice in mintGHinbanChk_OK. The caller fills the three string fields before
''' showing it; Load marks Tag as "Initialize", and the first Activated builds the message from
''' those fields and clears the mark.
''' </summary>
Public Class diaGHinban
    '戻り値
    Public mintGHinbanChk_OK As Short       '1:選択解除, 2:無視して戻る
    Public mstrHinban As String         '親画面の品番
    Public mstrGHinban_M As String      '同梱グリル品番
    Public mstrGHinban As String        '選択グリル品番

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Ticked means keep the selection and go back (2); unticked means clear the selection (1).
        If chkOK.Checked = True Then
            mintGHinbanChk_OK = 2   '選択解除せず無視して戻る
        Else
            mintGHinbanChk_OK = 1   '選択解除して品番情報に戻る
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaGHinban_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        If Me.Tag = "Initialize" Then
            chkOK.Visible = True

            lblStatic.Text = "品番： " & mstrHinban & " に選択しているグリルが" & vbNewLine & _
             "同梱品と異なります。ご確認ください。" & vbNewLine & vbNewLine & _
             "　　同梱ｸﾞﾘﾙ： " & mstrGHinban_M & vbNewLine & _
             "　　選択ｸﾞﾘﾙ： " & mstrGHinban

            ' Clearing Tag stops later activations, such as returning from another window, from
            ' rebuilding the text.
            Me.Tag = ""
        End If
    End Sub

    Private Sub diaGHinban_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '情報アイコン
        Dim g As Graphics = PictureBox1.CreateGraphics
        g.Dispose()
        Dim ico As New Bitmap(32, 32)
        g = Graphics.FromImage(ico)
        g.DrawIcon(SystemIcons.Information, 0, 0)
        g.Dispose()
        PictureBox1.Image = ico
        Me.Tag = "Initialize"
    End Sub

End Class
