Option Strict Off
Option Explicit On

''' <summary>
''' ダクト種類変更（ファンの無い機器のダクト材料）。選択行の tblDuctPipe の Syu / DuctCode を書く。
''' </summary>
Public Class frmDuctSyu

    Private mstrDuctSyu As String

    ''' <summary>
    ''' The list lstSyurui holds the codes in the same order as the entries of cboSyu, so the index
    ''' found for the stored code is used directly as the combo index. When no stored code matches,
    ''' the combo keeps whatever setDuctSyurui selected.
    ''' </summary>
    Private Sub frmDuctSyu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intX As Short

        'ダクト種類
        setDuctSyurui(L_W.PlanGroupNo, cboSyu, lstSyurui)
        ' The product number comes from the first product label on frmHinban, and ReadDuctPipeData
        ' compares it with the stored Hinban.
        lblHinban.Text = frmHinban.lblHinban(0).Text

        ' Cleared before reading, so a missing row or a row for another product leaves no code to
        ' preselect.
        mstrDuctSyu = ""
        ReadDuctPipeData()
        For intX = 0 To lstSyurui.Items.Count - 1
            If lstSyurui.Items(intX) = mstrDuctSyu Then
                cboSyu.SelectedIndex = intX
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Room keys of the selected grid row: RoomID, RoomIDSub and KikiType (0 room list, 1 other list).
    ''' </summary>
    Private Sub GetRoomKey(ByRef ushRoomID As Short, ByRef ushRoomSubID As Short, ByRef ushKikiType As Short)
        ' When gintHinbanSw is neither 0 nor 1, the ByRef keys stay as the caller passed them,
        ' which is 0 for the callers' fresh locals.
        Select Case gintHinbanSw
            Case 0
                ushRoomID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                ushRoomSubID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                ushKikiType = 0
            Case 1
                ushRoomID = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                ushRoomSubID = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomIDSub))
                ushKikiType = 1
        End Select
    End Sub

    ''' <summary>
    ''' Only the first row matching the three keys is read. Its DuctCode is taken only when its
    ''' Hinban equals the label after trimming, so a row stored for another product does not
    ''' preselect its duct.
    ''' </summary>
    Private Sub ReadDuctPipeData()
        Dim ushRoomID As Short
        Dim ushRoomSubID As Short
        Dim ushKikiType As Short

        GetRoomKey(ushRoomID, ushRoomSubID, ushKikiType)
        gcmd.Parameters.Clear()
        gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=? AND RoomIDSub = ?"
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=?"
        gcmd.Parameters.AddWithValue("?", ushRoomID)
        gcmd.Parameters.AddWithValue("?", ushRoomSubID)
        gcmd.Parameters.AddWithValue("?", ushKikiType)
        gdbRD = gcmd.ExecuteReader
        gcmd.Parameters.Clear()
        If gdbRD.Read Then
            If Trim(gdbRD("Hinban").ToString) = Trim(lblHinban.Text) Then
                mstrDuctSyu = gdbRD("DuctCode").ToString
            End If
        End If
        ' The reader is closed before returning so that the next command on gcmd can run.
        gdbRD.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim ushRoomID As Short
        Dim ushRoomSubID As Short
        Dim ushKikiType As Short
        Dim r As Integer
        Dim k As Short
        Dim i As Short
        Dim intRows As Short

        ' The stored code is the lstSyurui entry at the combo's index, so both lists must keep the
        ' same order.
        mstrDuctSyu = lstSyurui.Items(cboSyu.SelectedIndex)

        ' A row without a room ID gets one past the largest ID in tblRoom and in the grid.
        gcmd.CommandText = "SELECT * FROM tblRoom ORDER BY RoomID ASC;"
        gdbRD = gcmd.ExecuteReader
        r = 0
        ' The loop keeps the last RoomID read; in ascending order that is the largest, and it is 0
        ' for an empty table. Example: table IDs 1, 4, 7 give r 7, grid IDs 2 and 9 raise it to 9,
        ' and a new row then gets 10.
        Do While gdbRD.Read
            r = gdbRD.Item("RoomID")
        Loop
        gdbRD.Close()
        Select Case gintHinbanSw
            Case 0
                ' Data rows of the room grid start at row 3, those of the other list at row 1.
                For i = 3 To frmMain.flexSelect.Rows.Count - 1
                    k = CIntSafty(frmMain.flexSelect(i, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                    If k >= r Then r = k
                Next
            Case 1
                For i = 1 To frmMain.flexOther.Rows.Count - 1
                    k = CIntSafty(frmMain.flexOther(i, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                    If k >= r Then r = k
                Next
        End Select

        GetRoomKey(ushRoomID, ushRoomSubID, ushKikiType)
        ' Room ID 0 marks a row that is not yet stored. It gets r + 1, which is written back to
        ' the grid (column 10 in the room list, 15 in the other list) so that later calls find the
        ' same key, and its sub ID is forced to 0.
        If ushRoomID = 0 Then
            r = r + 1
            Select Case gintHinbanSw
                Case 0
                    frmMain.flexSelect.SetData(frmMain.flexSelect.Row, 10, CStr(r))
                Case 1
                    frmMain.flexOther.SetData(frmMain.flexOther.Row, 15, CStr(r))
            End Select
            ushRoomSubID = 0
            ushRoomID = CIntSafty(CStr(r))
        End If

        ' The key row is inserted only when missing, so the other columns of the row are kept.
        ' The ? placeholders are positional: RoomID, RoomIDSub, KikiType.
        gcmd.Parameters.Clear()
        gcmd.Parameters.AddWithValue("?", ushRoomID)
        gcmd.Parameters.AddWithValue("?", ushRoomSubID)
        gcmd.Parameters.AddWithValue("?", ushKikiType)
        gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=? AND RoomIDSub = ?"
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=?"
        ' HasRows only tests whether the row exists; intRows then records whether the INSERT is
        ' needed.
        gdbRD = gcmd.ExecuteReader
        intRows = 0
        If gdbRD.HasRows Then intRows = 1
        gdbRD.Close()
        If intRows = 0 Then
            gcmd.CommandText = "INSERT INTO tblDuctPipe (RoomID,RoomIDSub,KikiType) VALUES (?,?,?)"
            intRows = gcmd.ExecuteNonQuery()
        End If

        ' KikiFlg 9 (ダクトのみ) keeps the row when the model form applies without a duct calculation.
        gcmd.Parameters.Clear()
        ' The parameter names are only labels, because the ? marks are filled by position; the Add
        ' calls must stay in the order Hinban, Syu, DuctCode, RoomID, RoomIDSub, KikiType.
        gcmd.CommandText = "UPDATE tblDuctPipe SET Hinban = ?, KikiFlg = 9, Syu = ?, DuctCode = ?"
        gcmd.CommandText = gcmd.CommandText & " WHERE RoomID=? AND RoomIDSub = ?"
        gcmd.CommandText = gcmd.CommandText & " AND KikiType = ?"
        gcmd.Parameters.AddWithValue("@Hinban", Trim(lblHinban.Text))
        ' Syu stores the combo's display text, and DuctCode stores the code from lstSyurui.
        gcmd.Parameters.AddWithValue("@Syu", Trim(cboSyu.Text))
        gcmd.Parameters.AddWithValue("@DuctCode", Trim(mstrDuctSyu))
        gcmd.Parameters.AddWithValue("@RoomID", ushRoomID)
        gcmd.Parameters.AddWithValue("@RoomIDSub", ushRoomSubID)
        gcmd.Parameters.AddWithValue("@KikiType", ushKikiType)
        intRows = gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()

        ' ダクト印（居室外リスト）
        If ushKikiType = 1 Then
            ' The code "999" and an empty code both clear the mark in column 4 of the other list;
            ' any other code sets ○.
            If Trim(mstrDuctSyu) = "999" Or Trim(mstrDuctSyu) = "" Then
                frmMain.flexOther(frmMain.flexOther.Row, 4) = ""
            Else
                frmMain.flexOther(frmMain.flexOther.Row, 4) = "○"
            End If
        End If

        ' OK tells the caller that the row was written; Cancel writes nothing.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
