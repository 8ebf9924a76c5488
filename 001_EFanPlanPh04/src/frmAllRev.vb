Option Strict Off
Option Explicit On
Public Class frmAllRev
    ''' <summary>
    ''' Set by the caller before ShowDialog and handed on to frmChgHinban.
    ''' </summary>
    Public mintQhiMode As Short = 0 '0 = 一括変更、1 = 一括変更(Q-hi)
    ''' <summary>
    ''' Read by frmChgHinban while it is open; the combo items read "品番 : 品名".
    ''' </summary>
    Public mstrOrgHinban As String = "" '変更前品番
    Public mstrNewHinban As String = "" '変更後品番

    '*******************************************************************************
    '*  機能　：　変更前品番の一覧（表示中の一覧で使っている品番）
    '*  備考：　Q-hiモードは Q-hi（排風機・ダクト用換気扇）のみ、通常はそれ以外
    '*******************************************************************************
    Private Sub frmAllRev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Short

        ' The title changes only in Q-hi mode, so a normal dialog keeps its designer title.
        If mintQhiMode = 1 Then Me.Text = "一括変更(Q-hi)"
        cboOrgHinban.Items.Clear()
        cboNewHinban.Items.Clear()
        ' gintHinbanSw picks the source grid: 0 reads frmMain.flexSelect from row 3 (part number
        ' in column 23, name in 22), 1 reads flexOther from row 1 (columns 6 and 5); any other
        ' value leaves the list empty.
        Select Case gintHinbanSw
            Case 0
                For i = 3 To frmMain.flexSelect.Rows.Count - 1
                    Call AddOrgHinban(CStr(frmMain.flexSelect(i, 23)), CStr(frmMain.flexSelect(i, 22)))   ' 品番, 品名
                Next
            Case 1     ' 居室外
                For i = 1 To frmMain.flexOther.Rows.Count - 1
                    Call AddOrgHinban(CStr(frmMain.flexOther(i, 6)), CStr(frmMain.flexOther(i, 5)))
                Next
        End Select
        ' Moving the selection from -1 to 0 raises SelectedIndexChanged, which fills the list of
        ' new part numbers.
        If cboOrgHinban.Items.Count > 0 Then cboOrgHinban.SelectedIndex = 0
    End Sub

    Private Sub AddOrgHinban(ByVal strHinban As String, ByVal strHinmei As String)
        Dim intKikiFlg_N As Integer

        strHinban = Trim(strHinban)
        intKikiFlg_N = GetKikiFlg_N(strHinban)
        ' Parts for which GetKikiFlg_N returns 0 never enter the list.
        If intKikiFlg_N = 0 Then Exit Sub
        ' Both sides must agree: mode 1 keeps only parts where IsQhi_All returns 1, and mode 0
        ' keeps only parts where it does not.
        If (IsQhi_All(intKikiFlg_N) = 1) <> (mintQhiMode = 1) Then Exit Sub
        ' Duplicates are matched on the trimmed text before the first colon, so the first grid row
        ' seen decides the shown name.
        For Each strItem As String In cboOrgHinban.Items
            If Trim(strItem.Split(":"c)(0)) = strHinban Then Exit Sub
        Next
        ' A blank grid name falls back to SetHinmei's name for the part number.
        If Trim(strHinmei) = "" Then strHinmei = SetHinmei(strHinban)
        cboOrgHinban.Items.Add(strHinban & " : " & Trim(strHinmei))
    End Sub

    '*******************************************************************************
    '*  機能　：　変更後品番の一覧（品番変更と同じ機器種類 tblHinDisplayList_ND.NodeName の品番）
    '*******************************************************************************
    Private Sub cboOrgHinban_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOrgHinban.SelectedIndexChanged
        Dim strOrgHinban As String
        Dim strKikiFlg_N As String
        Dim strNodeName As String = Nothing
        Dim lstNode As New List(Of String())    'NodeName, MainPN
        Dim strMainPN As String

        cboNewHinban.Items.Clear()
        ' Splitting the "part : name" item text at the first colon recovers the part number.
        strOrgHinban = Trim(cboOrgHinban.Text.Split(":"c)(0))
        strKikiFlg_N = CStr(GetKikiFlg_N(strOrgHinban))
        ' Group 1 reads the PES master; every other group reads the SP master.
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        gcmdMstHinAuto.Parameters.Clear()
        gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=? AND Node=? AND mesc<>1 Order by Node,RecNo"
        gcmdMstHinAuto.Parameters.AddWithValue("GroupNo", L_W.PlanGroupNo)
        ' Node 1 is used for the main list (gintHinbanSw 0) and node 2 for everything else.
        gcmdMstHinAuto.Parameters.AddWithValue("Node", If(gintHinbanSw = 0, 1, 2))
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        Do While gdbRDMstHinAuto.Read
            lstNode.Add(New String() {gdbRDMstHinAuto("NodeName").ToString, Trim(gdbRDMstHinAuto("MainPN").ToString)})
            ' All rows are kept, but only the first row whose KikiFlg_N equals the old part's flag
            ' sets the node name. If none matches, strNodeName stays Nothing, which VB compares as
            ' an empty string.
            If strNodeName Is Nothing And gdbRDMstHinAuto("KikiFlg_N").ToString = strKikiFlg_N Then strNodeName = gdbRDMstHinAuto("NodeName").ToString
        Loop
        gdbRDMstHinAuto.Close()
        gcmdMstHinAuto.Parameters.Clear()

        For Each strRow As String() In lstNode
            strMainPN = strRow(1)
            ' A candidate must share the old part's node, have a MainPN, and differ from the old
            ' part's own main part number.
            If strRow(0) <> strNodeName Or strMainPN = "" Or strMainPN = GetMainPN(strOrgHinban) Then Continue For
            ' Candidates get the same Q-hi filter as the old part list.
            If (IsQhi_All(GetKikiFlg_N(strMainPN)) = 1) <> (mintQhiMode = 1) Then Continue For
            If cboNewHinban.Items.Contains(strMainPN & " : " & SetHinmei(strMainPN)) Then Continue For
            cboNewHinban.Items.Add(strMainPN & " : " & SetHinmei(strMainPN))
        Next
        If cboNewHinban.Items.Count > 0 Then cboNewHinban.SelectedIndex = 0
    End Sub

    '*******************************************************************************
    '*  機能　：　OK（変更品番の確認 frmChgHinban で部屋ごとに確認して反映）
    '*******************************************************************************
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim intRet As System.Windows.Forms.DialogResult

        ' Both combos must have a selection before the part numbers are stored for frmChgHinban.
        If cboOrgHinban.SelectedIndex < 0 Or cboNewHinban.SelectedIndex < 0 Then
            MsgBox("変更前と変更後の品番を選択して下さい。", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        mstrOrgHinban = Trim(cboOrgHinban.Text.Split(":"c)(0))
        mstrNewHinban = Trim(cboNewHinban.Text.Split(":"c)(0))

        frmChgHinban.mintQhiMode = mintQhiMode
        ' Disposing after ShowDialog means the next access to the default frmChgHinban instance
        ' creates a new form.
        intRet = frmChgHinban.ShowDialog()
        frmChgHinban.Dispose()
        ' Cancelled in the confirmation, the choice stays open here.
        If intRet = System.Windows.Forms.DialogResult.OK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
