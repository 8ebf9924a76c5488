' Stand-in for user32 (Windows API): the window messages and window placement the programs use, through WinForms.
Namespace WinApi

    Public Module User32

        Private Const EM_GETLINECOUNT As Integer = &HBA
        Private Const EM_GETFIRSTVISIBLELINE As Integer = &HCE

        Private Const HWND_TOPMOST As Integer = -1
        Private Const HWND_NOTOPMOST As Integer = -2
        Private Const SWP_NOSIZE As Integer = &H1
        Private Const SWP_NOMOVE As Integer = &H2
        Private Const SWP_NOACTIVATE As Integer = &H10
        Private Const SWP_SHOWWINDOW As Integer = &H40

        ''' <summary>
        ''' Answers EM_GETLINECOUNT and EM_GETFIRSTVISIBLELINE for the text box whose handle is hwnd.
        ''' Both count lines as shown, a wrapped line counting once per row.
        ''' </summary>
        Public Function SendMessage(ByVal hwnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
            Dim txt As TextBoxBase = TryCast(Control.FromHandle(New IntPtr(hwnd)), TextBoxBase)

            If txt Is Nothing Then Return 0

            Select Case msg
                Case EM_GETLINECOUNT
                    ' An empty box still has one line.
                    Return txt.GetLineFromCharIndex(txt.TextLength) + 1
                Case EM_GETFIRSTVISIBLELINE
                    Return txt.GetLineFromCharIndex(txt.GetCharIndexFromPosition(New Point(1, 1)))
            End Select
            Throw New NotSupportedException("SendMessage: message &H" & Hex(msg) & " is not handled.")
        End Function

        ''' <summary>
        ''' Places the form that owns hwnd: HWND_TOPMOST / HWND_NOTOPMOST set or clear TopMost (a
        ''' topmost form comes to the front), position and size are set unless SWP_NOMOVE /
        ''' SWP_NOSIZE, SWP_SHOWWINDOW shows it, and it is activated unless SWP_NOACTIVATE.
        ''' Returns 0 when hwnd is no window of this program.
        ''' </summary>
        Public Function SetWindowPos(ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
            Dim ctl As Control = Control.FromHandle(New IntPtr(hwnd))

            If ctl Is Nothing Then Return 0

            Dim frm As Form = ctl.FindForm()
            If frm Is Nothing Then Return 0

            If (wFlags And SWP_NOMOVE) = 0 Then frm.Location = New Point(X, Y)
            If (wFlags And SWP_NOSIZE) = 0 Then frm.Size = New Size(cx, cy)
            If (wFlags And SWP_SHOWWINDOW) <> 0 Then frm.Visible = True

            Select Case hWndInsertAfter
                Case HWND_TOPMOST
                    frm.TopMost = True
                    frm.BringToFront()
                Case HWND_NOTOPMOST
                    frm.TopMost = False
            End Select

            If (wFlags And SWP_NOACTIVATE) = 0 Then frm.Activate()
            Return 1
        End Function

    End Module

End Namespace
