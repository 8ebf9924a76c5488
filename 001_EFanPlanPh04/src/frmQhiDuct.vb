Option Strict Off
Option Explicit On

''' <summary>
''' Q-hiﾌｧﾝ（天埋形）の部材選定。frmHinban.cmdQhiBu.Tag の 8 桁の部材コードを編集する。
''' 1 桁目 FY-PIW04 の個数＋1、2 桁目 FY-ETH04、3 桁目 FY-ETV04、4-5 桁目 FY-PW041、6 桁目 FY-PW042、
''' 7 桁目 FY-PFW04、8 桁目 FY-MWP04（frmMain.UpdateQhiDuct が読む形）。
''' </summary>
Public Class frmQhiDuct

    ''' <summary>
    ''' Part names, index-aligned with nudBuzai and lblBuzai; index 3 takes two code digits and each
    ''' other index takes one.
    ''' </summary>
    Private ReadOnly mstrBuzai() As String = {"FY-PIW04", "FY-ETH04", "FY-ETV04", "FY-PW041", "FY-PW042", "FY-PFW04", "FY-MWP04"}
    Private nudBuzai(6) As System.Windows.Forms.NumericUpDown
    Private lblBuzai(6) As System.Windows.Forms.Label

    Private Sub frmQhiDuct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim strCode As String
        Dim strName As String
        Dim lngTanka As Integer

        nudBuzai(0) = nudBuzai_0 : lblBuzai(0) = lblBuzai_0
        nudBuzai(1) = nudBuzai_1 : lblBuzai(1) = lblBuzai_1
        nudBuzai(2) = nudBuzai_2 : lblBuzai(2) = lblBuzai_2
        nudBuzai(3) = nudBuzai_3 : lblBuzai(3) = lblBuzai_3
        nudBuzai(4) = nudBuzai_4 : lblBuzai(4) = lblBuzai_4
        nudBuzai(5) = nudBuzai_5 : lblBuzai(5) = lblBuzai_5
        nudBuzai(6) = nudBuzai_6 : lblBuzai(6) = lblBuzai_6

        ' Index 0 stores its count plus 1 as one digit, so 8 keeps that digit at 9 or less; index
        ' 3 fills two digits, hence 99.
        For i = 0 To 6
            nudBuzai(i).Minimum = 0
            Select Case i
                Case 0
                    ' 1 桁目は個数＋1 なので 8 まで
                    nudBuzai(i).Maximum = 8
                Case 3
                    ' FY-PW041 は 2 桁
                    nudBuzai(i).Maximum = 99
                Case Else
                    nudBuzai(i).Maximum = 9
            End Select
            strName = ""
            lngTanka = 0
            ' The label shows only the part name; the unit price is not used here.
            SetHinmeiTanka(mstrBuzai(i), lngTanka, strName)
            lblBuzai(i).Text = mstrBuzai(i) & "　" & strName
        Next i

        ' 7 桁のコードは末尾に 0 を補う。それ以外の桁数は標準（FY-PW041 が 1 個）
        strCode = CStr(CLngSafty(frmHinban.cmdQhiBu.Tag))
        ' A leading 0 is lost when the Tag is stored as a number, so seven digits are padded at
        ' the end: 1234567 becomes "12345670".
        If Len(strCode) = 7 Then strCode = strCode & "0"
        ' Any other length falls back to "10001000", which reads as count 0 for index 0 and 01 for
        ' index 3.
        If Len(strCode) <> 8 Then strCode = "10001000"

        nudBuzai(0).Value = CIntSafty(Mid(strCode, 1, 1)) - 1
        nudBuzai(1).Value = CIntSafty(Mid(strCode, 2, 1))
        nudBuzai(2).Value = CIntSafty(Mid(strCode, 3, 1))
        nudBuzai(3).Value = CIntSafty(Mid(strCode, 4, 2))
        nudBuzai(4).Value = CIntSafty(Mid(strCode, 6, 1))
        nudBuzai(5).Value = CIntSafty(Mid(strCode, 7, 1))
        nudBuzai(6).Value = CIntSafty(Mid(strCode, 8, 1))
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim lngCode As Integer

        ' This reverses the split in Load, with index 3 at 1000 so it fills digits 4 and 5: counts
        ' 0,0,0,1,0,0,0 give 10001000, and the largest code is 98999999.
        lngCode = (nudBuzai(0).Value + 1) * 10000000 _
                + nudBuzai(1).Value * 1000000 _
                + nudBuzai(2).Value * 100000 _
                + nudBuzai(3).Value * 1000 _
                + nudBuzai(4).Value * 100 _
                + nudBuzai(5).Value * 10 _
                + nudBuzai(6).Value
        frmHinban.cmdQhiBu.Tag = lngCode

        ' Cancel returns without touching the Tag, so only OK changes the code.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
