' A dialog for the motor row selected on the main form: the user chooses whether it has a duct
' extension, picks a duct type and enters a length, and the choice is saved to tblDuctPipe. Load
' calls InitilizeControls and sets Tag to "Initialize". The first Activated reads the stored row
' through ReadDuctPipeData9K and selects the matching combo entry. OK validates the input, then
' UpdateDuctPipeData9K deletes and rewrites the row. The fields mstrDuctSyu, mintSyu and
' mdecDuctLen carry state between these steps, and the global gintHinbanSw picks whether
' flexSelect or flexOther supplies the row keys.
Option Strict Off
Option Explicit On

Imports Plan = EFanPlanPh04.basFanPlanning

Public Class frmDuctExtension

    ''' <summary>
    ''' Duct code taken from lstSyurui at the combo's index. After the stored row is read, an empty
    ''' value becomes "999", which OK refuses when an extension is chosen.
    ''' </summary>
    Dim mstrDuctSyu As String
    Dim mintSyu As Short
    ''' <summary>
    ''' Length with at most one decimal place. It is loaded from the Dlen column and read again from
    ''' txtDuctLen when the row is saved.
    ''' </summary>
    Dim mdecDuctLen As Decimal

    Public mintKikiFlg_N As Integer

    ''' <summary>
    ''' Index 0 is the no-extension button and index 1 the extension button. The array is filled in
    ''' InitilizeControls from Load, before any handler reads it.
    ''' </summary>
    Dim optExtension(1) As System.Windows.Forms.RadioButton

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' The length is checked only when the box is enabled and an extension is chosen.
        If txtDuctLen.Enabled = True AndAlso optExtension(1).Checked = True Then
            mdecDuctLen = basCommon.CDecSafty(txtDuctLen.Text)
            ' Multiplying by 10 and taking Mod 1 finds a second decimal place. For example, 2.35
            ' gives 23.5 Mod 1 = 0.5 and is refused, while 2.3 gives 23.0 and passes.
            If ((mdecDuctLen * 10) Mod 1) <> 0 Then
                MsgBox("ダクト長さは 小数点以下1桁までにしてください。", MsgBoxStyle.Information, "ダクト長さ確認")
                txtDuctLen.Focus()
                Exit Sub
            End If
            ' A zero length is refused while the length box is enabled and an extension is chosen.
            If mdecDuctLen = 0 Then
                MsgBox("ダクト長さを入力してください。", MsgBoxStyle.Information, "ダクト長さ確認")
                txtDuctLen.Focus()
                Exit Sub
            End If
        Else
            ' A disabled box or no extension means no length is needed, so no stale value is kept.
            txtDuctLen.Text = ""
            mdecDuctLen = 0
        End If

        ' This check runs after the length check, so a missing length is reported before a missing
        ' duct type.
        If optExtension(1).Checked = True Then
            If mstrDuctSyu = "999" Then
                MsgBox("ダクト種類が選択されていません。" & vbCrLf & "ダクト種類を選択してください。", MsgBoxStyle.Exclamation, "ダクト計算")
                cboSyu.Focus()
                Exit Sub
            End If
            ' The button Tag records 1 for an extension and 0 for none, whatever the duct type is.
            frmHinban.cmdDuctExten.Tag = 1
        Else
            frmHinban.cmdDuctExten.Tag = 0
        End If

        '**********************update DB*******************

        '機種フラグ”９K”の場合
        UpdateDuctPipeData9K()

        'フォームを閉じる
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Closing happens only after the database write has returned.
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the master database, links the two radio buttons into optExtension and fills cboSyu
    ''' and lstSyurui through setDuctSyurui. cboSyu and lstSyurui are indexed together, so both must
    ''' hold the same number of items.
    ''' </summary>
    Sub InitilizeControls()
        Dim i As Short

        Dim strPath As String
        strPath = ""
        Dim strFilename As String = ""
        Dim bmpFilename As String = ""

        Call OpenMstDB()


        optExtension(0) = optExtension_0
        optExtension(1) = optExtension_1
        'ダクト長
        With txtDuctLen
            .ImeMode = System.Windows.Forms.ImeMode.Disable
            .TextAlign = HorizontalAlignment.Right
        End With

        ' The list is chosen by the plan group number in basFanPlanning's L_W.
        Call setDuctSyurui(Plan.L_W.PlanGroupNo, cboSyu, lstSyurui)


        For i = cboSyu.Items.Count - 1 To 0 Step -1
            strPath = lstSyurui.Items(i)
            Select Case strPath.Substring(0, 1)
                Case "D", "N", "H", "F", "S"
                Case Else
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus. The "Initialize" tag, cleared below, limits
    ''' the loading to the first activation after Load.
    ''' </summary>
    Private Sub diaDuctExtension_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        Dim i As Short
        Dim temp(0 To 4 - 1) As String
        Dim strPath As String

        strPath = ""
        Dim Room2 As Short
        Dim Room As Integer
        Dim Parts As Short
        Dim strDuctCode As String
        Dim strHinban As String

        Room2 = 0
        Room = 0
        Parts = 0
        strDuctCode = ""
        strHinban = ""

        If Me.Tag = "Initialize" Then
            strPath = frmHinban.lblHinban(0).Text
            strHinban = GetMainPN(strPath)
            mintKikiFlg_N = GetKikiFlg_N(strHinban)

            ' Exit Do in the loop keeps only the first matching row's DuctCode.
            Plan.gcmdMst.CommandText = "select * from tblKikiFlg WHERE KikiFlg_N=" & mintKikiFlg_N & " Order by KikiFlg_N"
            Plan.gdbRDMst = Plan.gcmdMst.ExecuteReader

            Do While Plan.gdbRDMst.Read
                strDuctCode = Plan.gdbRDMst.Item("DuctCode").ToString
                Exit Do
            Loop
            Plan.gdbRDMst.Close()

            Me.Tag = ""
            mstrDuctSyu = ""
            ' ReadDuctPipeData9K fills mstrDuctSyu and mdecDuctLen and sets the radio buttons and
            ' the combo's enabled state.
            ReadDuctPipeData9K()
            If mstrDuctSyu = "" Then
                mstrDuctSyu = "999"
            End If
            ' If no list entry matches, mintSyu keeps its earlier value, which is 0 on the first
            ' showing.
            For i = 0 To cboSyu.Items.Count - 1
                If lstSyurui.Items(i) = mstrDuctSyu Then
                    mintSyu = i
                    Exit For
                End If
            Next i
            cboSyu.SelectedIndex = mintSyu

            ' Codes starting with D, N, H, F or S take a length and show the loaded value. Any
            ' other code disables the box and clears it.
            Select Case mstrDuctSyu.Substring(0, 1)
                Case "D", "N", "H", "F", "S"
                    txtDuctLen.Enabled = True
                    txtDuctLen.Text = mdecDuctLen
                Case Else
                    txtDuctLen.Enabled = False
                    txtDuctLen.Text = ""
            End Select
        End If

    End Sub

    Private Sub diaDuctExtension_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call InitilizeControls()
        Me.Tag = "Initialize"
    End Sub

    ''' <summary>
    ''' Reads the tblDuctPipe row keyed by the grid row's RoomID and RoomIDSub plus the equipment
    ''' type, then sets the radio buttons to match.
    ''' </summary>
    Private Sub ReadDuctPipeData9K()
        Dim strSQL As String
        strSQL = ""
        Dim Room As Short
        Dim RoomSub As Short
        Dim intKikiType As Short
        Dim rowIndex As Short

        rowIndex = 0
        intKikiType = 0
        Room = 0
        RoomSub = 0
        ' Case 0 reads from flexSelect with equipment type 0, case 1 from flexOther with type 1.
        ' Any other value leaves all three keys at 0.
        Select Case gintHinbanSw
            Case 0 '集合電動機
                Room = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                RoomSub = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                rowIndex = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_DuctSw))

                intKikiType = 0    '機器種別設定用フラグ

            Case 1 '副予備電動機
                Room = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                RoomSub = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))
                rowIndex = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_DuctSw))

                intKikiType = 1    '機器種別設定用フラグ
        End Select

        mstrDuctSyu = ""

        gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=" & Room & " AND RoomIDSub = " & RoomSub
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=" & intKikiType
        gdbRD = gcmd.ExecuteReader
        If gdbRD.HasRows Then
            ' Only the first returned row is examined. If its Hinban differs from the label on
            ' frmHinban, the code stays empty and the length is 0, so the dialog opens as "no
            ' extension".
            Do While gdbRD.Read
                On Error Resume Next
                If Trim(gdbRD("Hinban").ToString) = Trim(frmHinban.lblHinban(0).Text) Then
                    mstrDuctSyu = gdbRD("DuctCode").ToString
                    mdecDuctLen = CDecSafty(gdbRD("Dlen").ToString)
                Else
                    mdecDuctLen = 0
                End If
                On Error GoTo 0
                Exit Do
            Loop
        End If
        gdbRD.Close()
        ' An empty code selects the no-extension button and disables the combo. Otherwise the
        ' extension button is set and the combo gets focus.
        If mstrDuctSyu = "" Then
            mdecDuctLen = 0
            optExtension(0).Checked = True
            cboSyu.Enabled = False
            optExtension(0).Focus()
        Else
            optExtension(1).Checked = True
            cboSyu.Enabled = True
            cboSyu.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Replaces the tblDuctPipe row for the current grid row. A room number is assigned first if
    ''' the row has none.
    ''' </summary>
    Private Sub UpdateDuctPipeData9K()

        Dim room As Short
        Dim RoomSub As Short
        Dim intKikiType As Short
        Dim intDuctSw As Short
        Dim r As Integer

        Dim i As Short
        Dim k As Short
        Dim intDataExistFlg As Short
        Dim strSQL As String

        room = 0
        RoomSub = 0
        intKikiType = 0
        intDataExistFlg = 0
        strSQL = ""

        If optExtension(0).Checked = True Then '"ダクト延長なし"
            intDuctSw = 0
        Else '"ダクト延長あり"
            intDuctSw = 1
        End If

        ' Rows are read in ascending RoomID order, so r ends at the largest RoomID, or 0 when the
        ' table is empty.
        gcmd.CommandText = "SELECT * FROM tblRoom ORDER BY RoomID ASC;"
        gdbRD = gcmd.ExecuteReader

        If gdbRD.HasRows Then
            Do While gdbRD.Read
                r = gdbRD.Item("RoomID")
            Loop
        Else
            r = 0
        End If
        gdbRD.Close()

        Select Case gintHinbanSw
            Case 0 '集合電動機
                ' The grids raise r to the largest RoomID they hold, with flexSelect scanned from
                ' row 3 and flexOther from row 1. For example, a table maximum of 5 and a grid
                ' value of 7 give r = 7.
                For i = 3 To frmMain.flexSelect.Rows.Count - 1
                    k = CIntSafty(frmMain.flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                    If k >= r Then
                        r = k
                    End If
                Next
            Case 1 '副予備電動機
                For i = 1 To frmMain.flexOther.Rows.Count - 1
                    k = CIntSafty(frmMain.flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                    If k >= r Then
                        r = k
                    End If
                Next
        End Select


        'ここから判断して登録POSを決める
        Select Case gintHinbanSw
            Case 0 '集合電動機
                room = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                RoomSub = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                intKikiType = 0    '機器種別設定用フラグ

            Case 1 '副予備電動機
                room = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                RoomSub = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))
                intKikiType = 1    '機器種別設定用フラグ

        End Select

        ' A RoomID of 0 means the row has no room yet. It gets r + 1 (8 in the example above),
        ' written to column 10 of flexSelect or column 15 of flexOther, with RoomSub 0.
        If room = 0 Then
            r = r + 1

            Select Case gintHinbanSw
                Case 0 '集合電動機
                    frmMain.flexSelect.SetData(frmMain.flexSelect.Row, 10, CStr(r))
                    RoomSub = 0
                Case 1 '副予備電動機
                    frmMain.flexOther.SetData(frmMain.flexOther.Row, 15, CStr(r))
                    RoomSub = 0
            End Select
            room = CIntSafty(CStr(r))
        End If

        ' Deleting before inserting leaves at most one row per key. With no extension, the row
        ' simply stays deleted.
        gcmd.CommandText = "DELETE FROM tblDuctPipe WHERE RoomID=" & room & " AND RoomIDSub = " & RoomSub
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=" & intKikiType

        intDataExistFlg = gcmd.ExecuteNonQuery()

        If intDuctSw = 0 Then
            '設備機器が"ダクト延長なし"の場合
        Else
            '設備機器が"ダクト延長あり"の場合
            On Error Resume Next

            ' The insert creates the keyed row, and the UPDATE below fills its remaining columns.
            gcmd.CommandText =
              "INSERT INTO tblDuctPipe (RoomID,RoomIDSub,KikiType) VALUES (" & room & "," & RoomSub & "," & intKikiType & ")"
            intDataExistFlg = gcmd.ExecuteNonQuery()

            ' The ? markers are matched by position, so the parameters must be added in the order
            ' Hinban, Syu, DuctCode, whatever their names.
            gcmd.CommandText = "UPDATE tblDuctPipe SET Hinban = ?,"

            gcmd.CommandText = gcmd.CommandText & " KikiFlg =" & 9 & ","

            gcmd.CommandText = gcmd.CommandText & " Syu = ?,"

            gcmd.CommandText = gcmd.CommandText & " DuctCode = ?"

            ' OK has already cleared the text box when no length applies. A disabled box stores 0.
            If txtDuctLen.Enabled = True Then
                mdecDuctLen = CDecSafty(txtDuctLen.Text)
            Else
                mdecDuctLen = 0
            End If

            gcmd.CommandText = gcmd.CommandText & " ,Dlen =" & mdecDuctLen

            gcmd.CommandText = gcmd.CommandText & " WHERE RoomID=" & room & " AND RoomIDSub = " & RoomSub
            gcmd.CommandText = gcmd.CommandText & " AND KikiType = " & intKikiType
            gcmd.Parameters.Clear()
            gcmd.Parameters.AddWithValue("@Hinban", Trim(frmHinban.lblHinban(0).Text))
            gcmd.Parameters.AddWithValue("@Syu", Trim(cboSyu.Text))
            gcmd.Parameters.AddWithValue("@DuctCode", Trim(mstrDuctSyu))
            intDataExistFlg = gcmd.ExecuteNonQuery()
            gcmd.Parameters.Clear()
            On Error GoTo 0

        End If
        ' For flexOther rows, column 4 gets "○" only when an extension is chosen with a code that
        ' is neither empty nor "999". Otherwise it is blanked.
        If intKikiType = 1 Then
            '副予備の場合は、専用シリンダの列も更新する
            If intDuctSw = 0 Then
                frmMain.flexOther(frmMain.flexOther.Row, 4) = ""
            Else
                If Trim(mstrDuctSyu) = "999" Then
                    frmMain.flexOther(frmMain.flexOther.Row, 4) = ""
                ElseIf Trim(mstrDuctSyu) <> "" Then
                    frmMain.flexOther(frmMain.flexOther.Row, 4) = "○"
                Else
                    frmMain.flexOther(frmMain.flexOther.Row, 4) = ""
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Keeps mstrDuctSyu in step with the combo through the parallel lstSyurui, and enables the
    ''' length box by the code's first letter, as Activated does.
    ''' </summary>
    Private Sub cboSyu_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSyu.SelectedIndexChanged

        mintSyu = cboSyu.SelectedIndex
        mstrDuctSyu = lstSyurui.Items(mintSyu)
        Select Case mstrDuctSyu.Substring(0, 1)
            Case "D", "N", "H", "F", "S"
                txtDuctLen.Enabled = True
            Case Else
                txtDuctLen.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler and are told apart by control name. Only the combo is
    ''' toggled; the length box keeps its state.
    ''' </summary>
    Private Sub optExtension_0_Click(sender As System.Object, e As System.EventArgs) Handles optExtension_0.Click, optExtension_1.Click
        Dim i As Short

        i = 0
        If sender.name = "optExtension_0" Then '"ダクト延長なし"
            cboSyu.Enabled = False
        Else
            cboSyu.Enabled = True
        End If
    End Sub

    Private Sub txtDuctLen_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDuctLen.KeyDown
        Dim KeyCode As Short = e.KeyCode

        Select Case KeyCode
            ' Enter or Down (13, 40) moves focus to OK, and Up (38) moves it back to the combo.
            Case 13, 40
                OK_Button.Focus()
            Case 38
                cboSyu.Focus()
        End Select
    End Sub

    Private Sub txtDuctLen_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDuctLen.KeyPress

        ' Only digits, backspace and the period reach the box. The text is converted with
        ' CDecSafty when OK is pressed.
        If ((e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso
            e.KeyChar <> ControlChars.Back AndAlso
            e.KeyChar <> ".") Then e.Handled = True
    End Sub

End Class
