' Modal dialog that stores the user's choice among three hood-change options as 1, 2 or 3, or 0 on
' cancel, and shows the system question icon.
Imports System.Drawing
Imports System
Imports System.Windows.Forms

Public Class diaHoodChg
    ''' <summary>
    ''' The caller reads this after the dialog closes: 0 means cancelled, otherwise the chosen
    ''' option number.
    ''' </summary>
    Public mintHoodChg As Int16


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If optHoodChg_0.Checked = True Then
            mintHoodChg = 1
        ElseIf optHoodChg_1.Checked = True Then
            mintHoodChg = 2
        Else
            ' Reached whenever neither of the first two options is checked.
            mintHoodChg = 3
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        mintHoodChg = 0

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub diaHoodChg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim g As Graphics
        Dim bmp As Bitmap

        g = PictureBox1.CreateGraphics
        g.Dispose()
        ' The icon is drawn into a 32x32 bitmap assigned as the image, so it stays visible after
        ' repaints.
        bmp = New Bitmap(32, 32)
        g = Graphics.FromImage(bmp)

        g.DrawIcon(SystemIcons.Question, 0, 0)
        g.Dispose()
        PictureBox1.Image = bmp

    End Sub

End Class
