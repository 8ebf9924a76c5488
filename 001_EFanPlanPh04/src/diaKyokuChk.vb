''' <summary>
''' Notice dialog that tells the user some rooms have no equipment set for local ventilation and
''' reports the user's answer through mintKyokuChk_OK. Load draws the system Information icon onto a
''' 32x32 bitmap for PictureBox1 and sets Tag to "Initialize". The first Activated event then shows
''' the checkbox and the message and clears the tag, so later activations leave them alone. OK
''' stores 2 when the checkbox is checked and 1 when it is not.
''' </summary>
Public Class diaKyokuChk
    Public mintKyokuChk_OK As Short

    Private Sub OK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_Button.Click

        If chkOK.Checked = True Then
            mintKyokuChk_OK = 2
        Else
            mintKyokuChk_OK = 1
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub diaSymbolChk_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.Tag = "Initialize" Then

            chkOK.Visible = True
            lblStatic.Text = "「局所換気」に機器が設定されていない部屋があります。" & vbCr & vbLf _
            & "ご確認ください。"
            Me.Tag = ""
        End If

    End Sub

    Private Sub diaSymbolChk_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim myGraph As Graphics = PictureBox1.CreateGraphics()
        Dim myBitmap As Bitmap

        myBitmap = New Bitmap(32, 32)
        myGraph.Dispose()
        myGraph = Graphics.FromImage(myBitmap)

        myGraph.DrawIcon(System.Drawing.SystemIcons.Information, 0, 0)
        myGraph.Dispose()
        PictureBox1.Image = myBitmap
        Me.Tag = "Initialize"

    End Sub


End Class
