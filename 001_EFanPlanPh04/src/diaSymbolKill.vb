''' <summary>
''' A modal confirmation dialog that reports through public fields whether the caller should delete
''' everything, keep the checked kinds, or do nothing. Load draws the question icon and presets the
''' checkboxes from gIni.intEcoMode and mintKyokuDel. The option handler enables the checkbox group
''' only in keep-selected mode. OK or Cancel fills mintDelFlg and mintKillSyu, then closes with the
''' matching DialogResult, which the caller reads after ShowDialog returns.
''' </summary>
Public Class diaSymbolKill

    ''' <summary>
    ''' Index N mirrors chkKillSyu_N, 1 = keep. mintDelFlg: 1 delete all, 2 keep selected, 0 cancel.
    ''' </summary>
    Public mintKillSyu(5) As Short
    Public mintDelFlg As Short
    Public mintKyokuDel As Short = 0

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If optDelFlg_0.Checked Then
            ' Delete-all clears indices 0 to 4. Neither button writes index 5 of the six-element
            ' array.
            mintDelFlg = 1
            mintKillSyu(0) = 0
            mintKillSyu(1) = 0
            mintKillSyu(2) = 0
            mintKillSyu(3) = 0
            mintKillSyu(4) = 0
        Else
            ' Example: on a zeroed array with boxes 0 and 2 checked, the result is 1,0,1,0,0.
            mintDelFlg = 2
            ' Unchecked boxes are not written; the element keeps its earlier value.
            If chkKillSyu_0.Checked Then
                mintKillSyu(0) = 1
            End If
            If chkKillSyu_1.Checked Then
                mintKillSyu(1) = 1
            End If
            If chkKillSyu_2.Checked Then
                mintKillSyu(2) = 1
            End If
            If chkKillSyu_3.Checked Then
                mintKillSyu(3) = 1
            End If
            If chkKillSyu_4.Checked Then
                mintKillSyu(4) = 1
            End If
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closing by the title bar skips this reset.
        mintDelFlg = 0
        mintKillSyu(0) = 0
        mintKillSyu(1) = 0
        mintKillSyu(2) = 0
        mintKillSyu(3) = 0
        mintKillSyu(4) = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '確認ダイアログ（質問アイコン付）の実現
    Private Sub diaSymbolKill_Load(ByVal sender As Object, _
                         ByVal e As System.EventArgs) Handles MyBase.Load
        ' ICONオブジェクトのGraphics領域を作成する

        Dim objGr As Graphics
        objGr = Me.PictureBox1.CreateGraphics()
        ' Bitmapを作成する
        Dim objBm As New Bitmap(32, 32)
        ' Bitmapオブジェクトのグラフィック領域を作成する

        objGr.Dispose()
        ' The icon is drawn onto an off-screen bitmap, so as the PictureBox Image it persists
        ' through repaints.
        objGr = Graphics.FromImage(objBm)
        ' 作成したGraphicsオブジェクトにアイコンを書き込む

        objGr.DrawIcon(System.Drawing.SystemIcons.Question, 0, 0)
        ' Only the Graphics is disposed here. The bitmap stays alive as the displayed Image.
        objGr.Dispose()
        ' 作成したBitmapをPictureBoxに表示する
        Me.PictureBox1.Image = objBm

        ' Hidden boxes still get Checked set below, so mintKillSyu(4) can return 1 even here.
        If gIni.intEcoMode = 0 Then
            chkKillSyu_3.Visible = False
            chkKillSyu_4.Visible = False
        End If

        optDelFlg_0.Checked = True
        gpSelect.Enabled = False
        chkKillSyu_0.Checked = True
        chkKillSyu_1.Checked = True
        chkKillSyu_2.Checked = True
        chkKillSyu_3.Checked = False
        chkKillSyu_4.Checked = False
        optDelFlg_0.Text = "全て消す"
        ' Checking optDelFlg_1 after optDelFlg_0 means the form opens in keep-selected mode. If
        ' both share a container, this also fires the handler that enables gpSelect.
        optDelFlg_1.Checked = True
        ' Read during Load, so set mintKyokuDel before showing; 0 pre-checks chkKillSyu_4.
        If mintKyokuDel = 0 Then
            chkKillSyu_4.Checked = True
        Else
            chkKillSyu_4.Checked = False
        End If
    End Sub

    Private Sub optDelFlg_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDelFlg_1.CheckedChanged
        ' Delete-all ignores the checkboxes, so they are locked while it is chosen.
        If optDelFlg_1.Checked = False Then
            gpSelect.Enabled = False
        Else
            gpSelect.Enabled = True
        End If
    End Sub
End Class
