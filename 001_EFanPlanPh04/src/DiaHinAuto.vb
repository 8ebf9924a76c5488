''' <summary>
''' Modal confirmation dialog: OK stores the checkbox state as 1 or 0 in mintKyoku_Cls and closes
''' with DialogResult.OK, while Cancel closes with DialogResult.Cancel and leaves the flag at its
''' prior value (0 by default).
''' </summary>
Public Class DiaHinAuto
    '戻り値
    Public mintKyoku_Cls As Short       '0:しない, 1:する


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If chkKyoku.Checked = True Then
            mintKyoku_Cls = 1
        Else
            mintKyoku_Cls = 0
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセルボタンのクリックイベント（キャンセルボタンのDialogResultを
    'Cancelに設定するだけなら必要ない）
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DiaHinAuto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '確認アイコン
        Dim g As Graphics = PictureBox1.CreateGraphics
        Dim ico As New Bitmap(32, 32)
        g.Dispose()
        ' Drawing into a bitmap assigned to Image keeps the question icon across repaints, unlike
        ' drawing directly on the control surface.
        g = Graphics.FromImage(ico)
        g.DrawIcon(SystemIcons.Question, 0, 0)
        g.Dispose()
        PictureBox1.Image = ico
    End Sub
End Class
