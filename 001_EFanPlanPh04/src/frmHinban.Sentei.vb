' Copies the chosen room and equipment types into the current row of the hidden grid, then
' highlights that row in the main grid and runs its click handler. Clicking a row in the equipment
' grid shows that row's picture.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

    Private Sub cmdSentei_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSentei.Click
        ' Writes the combo texts into columns 3 and 22 of the dummy grid's current row.
        flexHinbanDummy.SetData(flexHinbanDummy.Row, 3, cboRoomType.Text)
        flexHinbanDummy.SetData(flexHinbanDummy.Row, 22, cboKikiSyu.Text)

        'V2.0.0V ﾀﾞｸﾄｻｲｽﾞ調査
        gintPictSw = 1
        flexHinban.RowSel = flexHinban.Row
        flexHinban.Col = 0
        flexHinban.ColSel = flexHinban.Cols.Count - 1
        flexHinban.Focus()
        ' Scrolls only past row 7, so the row sits two below the top; row 10 gives TopRow 8.
        If flexHinban.Row > 7 Then
            flexHinban.TopRow = flexHinban.Row - 2
        End If
        gintPictSw = 0
        flexHinban_ClickEvent(flexHinban, New System.EventArgs())

    End Sub

    Private Sub cmdSentei_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmdSentei.KeyPress
    End Sub

    Private Sub flexKiki_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles flexKiki.Click
        Dim strFile As String
        ' Modes 0 and 4 read the file from column 4; any other mode reads column 2.
        If mintSenSw = 0 Or mintSenSw = 4 Then
            strFile = flexKiki(flexKiki.Row, 4)
        Else
            strFile = flexKiki(flexKiki.Row, 2)
        End If
        strFile = SetPicFile(strFile)

        ' Load errors are ignored, and an empty path clears the picture instead.
        On Error Resume Next
        If strFile = "" Then
            leadKiki.Bitmap = False
        Else
            leadKiki.Load(strFile, 24, 1, 1)
        End If
        On Error GoTo 0

    End Sub

End Class
