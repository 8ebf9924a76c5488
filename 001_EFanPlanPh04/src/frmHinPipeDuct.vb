Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' パイプダクト（機器種類 4）のダクト設定。PQ計算はせず、ダクト種類・長さ・曲り数を tblDuctPipe に記録する。
''' </summary>
Public Class frmHinPipeDuct

    ''' <summary>
    ''' The caller fills these public fields before the form is activated. The three strings become
    ''' the labels, and mstrHinban also decides whether a saved row belongs to this product.
    ''' mintKikiType is written as KikiFlg, and mintKikiFlg_N selects the standard duct type.
    ''' </summary>
    Public mstrKikiType As String
    Public mstrHinban As String
    Public mstrFDHinban As String
    Public mintKikiType As Short
    Public mintKikiFlg_N As Integer

    ''' <summary>
    ''' mstrDuctSyu is the duct code that Apply writes as DuctCode, and an empty value or "999"
    ''' blocks saving. msngKokei is the body duct diameter from GetDuctD, used for the type check
    ''' and for GetDuctMas.
    ''' </summary>
    Private mstrDuctSyu As String
    Private msngKokei As Single

    Private Sub frmHinPipeDuct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' While Tag is "Initialize", Activated runs its setup and the combo change handler skips
        ' validation, so selections made during setup are not checked.
        Me.Tag = "Initialize"
        'ダクト種類
        setDuctSyurui(L_W.PlanGroupNo, cboSyu, lstSyurui)
    End Sub

    Private Sub frmHinPipeDuct_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim strHinban As String
        Dim strDuctCode As String
        Dim intX As Short

        ' Activated fires on every refocus. Setup runs once because Tag is cleared at the end.
        If Me.Tag <> "Initialize" Then Exit Sub

        lblKiki.Text = mstrKikiType
        lblHinban.Text = mstrHinban
        lblFDHinban.Text = mstrFDHinban

        strHinban = GetMainPN(mstrHinban)
        strDuctCode = ""

        '本体ダクト径
        msngKokei = GetDuctD(strHinban)
        ' gcmdMst is shared, so leftover parameters from earlier callers are cleared before the
        ' positional "?" is bound.
        gcmdMst.Parameters.Clear()

        '機器フラグの標準ダクト種類
        gcmdMst.CommandText = "select * from tblKikiFlg WHERE KikiFlg_N=? Order by KikiFlg_N"
        gcmdMst.Parameters.AddWithValue("?", mintKikiFlg_N)
        gdbRDMst = gcmdMst.ExecuteReader
        If gdbRDMst.Read Then
            strDuctCode = gdbRDMst("DuctCode").ToString
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

        ' The code is reset so that a saved row for this product can be detected. A saved code
        ' wins, and the flag's standard code is only the fallback.
        mstrDuctSyu = ""
        ReadDuctPipeData()
        If mstrDuctSyu = "" Then mstrDuctSyu = strDuctCode

        ' lstSyurui runs parallel to cboSyu, so the same index selects the same duct type. If no
        ' item matches, the selection is left unchanged.
        For intX = 0 To lstSyurui.Items.Count - 1
            If lstSyurui.Items(intX) = mstrDuctSyu Then
                cboSyu.SelectedIndex = intX
                Exit For
            End If
        Next
        ' This reads the code back from the combo's current item, so mstrDuctSyu matches what is
        ' shown even when no saved or standard code matched.
        mstrDuctSyu = lstSyurui.Items(cboSyu.SelectedIndex)
        ' Tag is cleared only after the selection is set, so the change handler fired by that
        ' selection did not validate it.
        Me.Tag = ""
        cboSyu.Focus()

    End Sub

    ''' <summary>
    ''' Reads the saved row of the selected grid row when it belongs to this product.
    ''' </summary>
    Private Sub ReadDuctPipeData()
        Dim ushRoomID As Short
        Dim ushRoomSubID As Short
        Dim ushKikiType As Short

        ' Switch 0 keys on the current flexSelect row with KikiType 0. Switch 1 keys on the
        ' current flexOther row with sub-ID 0 and KikiType 1. Any other value leaves all three
        ' keys at 0.
        Select Case gintHinbanSw
            Case 0
                ushRoomID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                ushRoomSubID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                ushKikiType = 0
            Case 1
                ushRoomID = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                ushRoomSubID = 0
                ushKikiType = 1
        End Select

        ' The fields start blank, so a missing row, or one saved for a different product, shows
        ' empty inputs.
        txtDlen.Text = ""
        txtDpos.Text = ""
        gcmd.Parameters.Clear()
        gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=? AND RoomIDSub = ?"
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=?"
        gcmd.Parameters.AddWithValue("?", ushRoomID)
        gcmd.Parameters.AddWithValue("?", ushRoomSubID)
        gcmd.Parameters.AddWithValue("?", ushKikiType)
        gdbRD = gcmd.ExecuteReader
        gcmd.Parameters.Clear()
        If gdbRD.Read Then
            ' The row is keyed by the grid row, not by the product. If the product has changed
            ' since saving, the stored duct settings are ignored.
            If Trim(gdbRD("Hinban").ToString) = Trim(mstrHinban) Then
                mstrDuctSyu = gdbRD("DuctCode").ToString
                ' A row with no DuctCode gets its code derived from the stored type name through
                ' GetDuctCodeNon.
                If mstrDuctSyu = "" Then mstrDuctSyu = GetDuctCodeNon(gdbRD("Syu").ToString)
                txtDlen.Text = CSngSafty(gdbRD("Dlen").ToString)
                txtDpos.Text = CIntSafty(gdbRD("Dpos").ToString)
            End If
        End If
        gdbRD.Close()
    End Sub

    Private Sub cboSyu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSyu.SelectedIndexChanged
        Dim strDuctHin As String
        Dim strMsg As String
        Dim intData As Short

        ' The combo reports index -1 while it is being cleared or refilled, and there is nothing
        ' to check then.
        If cboSyu.SelectedIndex < 0 Then Exit Sub
        strDuctHin = lstSyurui.Items(cboSyu.SelectedIndex)
        If Me.Tag = "Initialize" Then Exit Sub

        strMsg = ""
        ' The diameter is scaled by 1000 and rounded into a Short for chkDuctHin. For example,
        ' 0.15 gives 150.
        intData = msngKokei * 1000
        ' On rejection mstrDuctSyu keeps the previous code, although the combo still shows the
        ' rejected item.
        If chkDuctHin(strDuctHin, intData, strMsg) = False Then
            MsgBox(strMsg, MsgBoxStyle.Information, "ﾀﾞｸﾄ種類選択")
            Exit Sub
        End If
        mstrDuctSyu = strDuctHin
    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        ' "999" is treated the same as an empty code, meaning no duct type chosen.
        If mstrDuctSyu = "" Or mstrDuctSyu = "999" Then
            MsgBox("ダクト種類が選択されていません。" & vbCrLf & "ダクト種類を選択してください。", MsgBoxStyle.Exclamation, "ダクト計算")
            cboSyu.Focus()
            Exit Sub
        End If

        ' The record is written before frmHinban's duct label and delete button are shown and the
        ' dialog returns OK.
        UpdateDuctPipeData()

        frmHinban.lblDuct.Visible = True
        frmHinban.cmdDuctDel.Visible = True
        frmHinban.lblDuct.Tag = mintGrilleCnt
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel writes nothing to tblDuctPipe. It only clears frmHinban's notch text and closes.
        frmHinban.txtNoch.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the pipe duct of the selected grid row: the row is deleted and inserted again, so
    ''' every column not set here returns to its default.
    ''' </summary>
    Private Sub UpdateDuctPipeData()
        Dim ushRoomID As Short
        Dim ushRoomSubID As Short
        Dim ushKikiType As Short
        Dim intK As Short
        Dim ushDC As Short
        Dim ushDcnt As Integer
        Dim intRows As Short
        Dim sngLambda As Single
        Dim sngZetaB As Single

        'パイプ、ダクトの部屋ID を取得
        gcmd.CommandText = "SELECT * FROM tblRoom ORDER BY RoomID ASC;"
        gdbRD = gcmd.ExecuteReader
        ' Rows come in ascending RoomID order, so ushDcnt ends as the highest stored RoomID, or 0
        ' when tblRoom is empty.
        ushDcnt = 0
        Do While gdbRD.Read
            ushDcnt = gdbRD("RoomID")
        Loop
        gdbRD.Close()
        Select Case gintHinbanSw
            Case 0
                ' The grid's RoomIDs are also counted, because rows not yet saved may already hold
                ' higher IDs. flexSelect is scanned from row 3 and flexOther from row 1.
                For intK = 3 To frmMain.flexSelect.Rows.Count - 1
                    ushDC = CIntSafty(frmMain.flexSelect(intK, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                    If ushDC > ushDcnt Then ushDcnt = ushDC
                Next
            Case 1
                For intK = 1 To frmMain.flexOther.Rows.Count - 1
                    ushDC = CIntSafty(frmMain.flexOther(intK, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                    If ushDC > ushDcnt Then ushDcnt = ushDC
                Next
        End Select

        Select Case gintHinbanSw
            Case 0
                ushRoomID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                ushRoomSubID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                ushKikiType = 0
            Case 1
                ushRoomID = CIntSafty(frmMain.flexOther(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                ushRoomSubID = 0
                ushKikiType = 1
        End Select

        ' 機器を追加した時のデータベースの更新
        If ushRoomID = 0 Then
            ushDcnt = ushDcnt + 1
            Select Case gintHinbanSw
                Case 0
                    frmMain.flexSelect.SetData(frmMain.flexSelect.Row, 10, CStr(ushDcnt))
                Case 1
                    frmMain.flexOther.SetData(frmMain.flexOther.Row, 15, CStr(ushDcnt))
            End Select
            ushRoomID = CIntSafty(ushDcnt)
        End If

        'ダクト種類のλ、ζ
        GetDuctMas(mstrDuctSyu, msngKokei, sngZetaB, sngLambda)

        ' The ? placeholders are positional: RoomID, RoomIDSub, KikiType.
        gcmd.Parameters.Clear()
        ' The three key parameters are bound once and serve both DELETE and INSERT, since both
        ' texts use the same placeholders in the same order.
        gcmd.Parameters.AddWithValue("?", ushRoomID)
        gcmd.Parameters.AddWithValue("?", ushRoomSubID)
        gcmd.Parameters.AddWithValue("?", ushKikiType)
        gcmd.CommandText = "DELETE FROM tblDuctPipe WHERE RoomID=? AND RoomIDSub = ?"
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=?"
        ' Deleting and then inserting leaves one fresh row for the key, which the UPDATE below
        ' fills in.
        intRows = gcmd.ExecuteNonQuery()
        gcmd.CommandText = "INSERT INTO tblDuctPipe (RoomID,RoomIDSub,KikiType) VALUES (?,?,?)"
        intRows = gcmd.ExecuteNonQuery()

        ' The ? placeholders are positional: Hinban, HinbanB1 (only with a hood), KikiFlg, Syu, DuctCode,
        ' Mas, P1, Dlen, Dpos, LH, EffectQ, then the keys RoomID, RoomIDSub, KikiType.
        gcmd.Parameters.Clear()
        gcmd.CommandText = "UPDATE tblDuctPipe SET Hinban =?,"
        gcmd.Parameters.AddWithValue("?", Trim(lblHinban.Text))
        ' HinbanB1 is written only when there is an FD product. Otherwise it keeps the column
        ' default from the insert. Each conditional placeholder must be added together with its
        ' parameter to keep the order.
        If Trim(lblFDHinban.Text) <> "" Then
            gcmd.CommandText &= " HinbanB1 =?,"
            gcmd.Parameters.AddWithValue("?", Trim(lblFDHinban.Text))
        End If
        gcmd.CommandText &= " KikiFlg =?,"
        gcmd.Parameters.AddWithValue("?", mintKikiType)
        gcmd.CommandText &= " Syu =?,"
        gcmd.Parameters.AddWithValue("?", Trim(cboSyu.Text))
        gcmd.CommandText &= " DuctCode =?,"
        gcmd.Parameters.AddWithValue("?", Trim(mstrDuctSyu))
        gcmd.CommandText &= " Mas =?,"
        gcmd.Parameters.AddWithValue("?", sngLambda)
        gcmd.CommandText &= " P1 =?,"
        gcmd.Parameters.AddWithValue("?", sngZetaB)
        gcmd.CommandText &= " Dlen =?,"
        gcmd.Parameters.AddWithValue("?", CSngSafty(txtDlen.Text))
        gcmd.CommandText &= " Dpos =?,"
        gcmd.Parameters.AddWithValue("?", CIntSafty(txtDpos.Text))
        ' 品番情報で選んだノッチ（1 から）
        gcmd.CommandText &= " LH =?,"
        ' The selected notch is shown counting from 1 but stored counting from 0. For example,
        ' notch 3 is stored as LH 2.
        gcmd.Parameters.AddWithValue("?", CIntSafty(frmHinban.lblDuctSelectNotch.Text) - 1)
        ' Effect is a literal 1 with no placeholder, so no parameter is added for it.
        gcmd.CommandText &= " Effect =1,"
        gcmd.CommandText &= " EffectQ =?"
        gcmd.Parameters.AddWithValue("?", CSngSafty(frmHinban.lblQ.Text))
        ' The key parameters are added last because the WHERE placeholders come after all SET
        ' placeholders.
        gcmd.CommandText &= " WHERE RoomID=? AND RoomIDSub = ? AND KikiType = ?"
        gcmd.Parameters.AddWithValue("?", ushRoomID)
        gcmd.Parameters.AddWithValue("?", ushRoomSubID)
        gcmd.Parameters.AddWithValue("?", ushKikiType)
        intRows = gcmd.ExecuteNonQuery()
        gcmd.Parameters.Clear()

    End Sub

    Private Sub txtDlen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDlen.KeyPress, txtDpos.KeyPress
        '数値入力チェック処理（数字、BackSpace、"." のみ）
        Select Case Asc(e.KeyChar)
            ' Key codes 48 to 57 are the digits and 8 is BackSpace. Apart from ".", every other
            ' key is discarded. Both text boxes share this handler.
            Case 48 To 57, 8
            Case Else
                If e.KeyChar <> "." Then e.Handled = True
        End Select
    End Sub

    Private Sub txtDlen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDlen.KeyDown, txtDpos.KeyDown
        Select Case e.KeyCode
            ' Enter or Down moves forward along cboSyu, txtDlen, txtDpos, cmdApply, and Up moves
            ' back one step.
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                If sender Is txtDlen Then
                    txtDpos.Focus()
                Else
                    cmdApply.Focus()
                End If
            Case System.Windows.Forms.Keys.Up
                If sender Is txtDlen Then
                    cboSyu.Focus()
                Else
                    txtDlen.Focus()
                End If
        End Select
    End Sub

End Class
