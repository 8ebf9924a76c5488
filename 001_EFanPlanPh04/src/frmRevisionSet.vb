''' <summary>
''' Lets the user choose whether a project's estimate uses the prices from before or after a price
''' revision, and stores that choice in tblMituSitei. On load it reads the stored choice from
''' tblMituSitei. It also reads the revision flag, initial price setting and revision id for the
''' current plan group from the PES or SP master, plus the date of that revision, and presets the
''' two radio buttons. The OK handler combines those fields, the user's answers to prompts and
''' L_W.PlanGroupNo into a Revision_Ini and Revision_id pair. It writes that pair with the group
''' number and then calls SetReadRevision(0).
''' </summary>
Public Class frmRevisionSet

    ''' <summary>
    ''' Lets the revision buttons be picked by index: 0 is the post-revision price and 1 the
    ''' pre-revision price, matching the Ini values. Load fills only slots 0 and 1.
    ''' </summary>
    Dim optRevision(2) As RadioButton

    ''' <summary>
    ''' Master values for the current plan group, read in Load. The flag hides the choice panel (0)
    ''' or shows it (1), Ini is the master's initial price setting and id is the current revision
    ''' number.
    ''' </summary>
    Dim mintRevision_flg As Short = 0
    Dim mintRevision_Ini As Short = 0
    Dim mintRevision_id As Short = 0
    ''' <summary>
    ''' Date of revision mintRevision_id; it keeps the default Date value if tbl_Price_Revision_Date
    ''' has no matching row.
    ''' </summary>
    Dim mdtRevision_Date As Date
    ''' <summary>
    ''' Values stored in tblMituSitei for this project, compared with the master values to decide
    ''' which price to offer. With no stored row Load sets them to pre-revision, revision 1, group
    ''' 0.
    ''' </summary>
    Dim mintRevision_Ini_D As Short = 0
    Dim mintRevision_id_D As Short = 0
    Dim mintRevision_GroupNo As Short = 0

    ''' <summary>
    ''' Works out the setting to save. With the panel hidden (flag 0) it compares the stored
    ''' revision with the master revision and may ask the user. With the panel shown (flag 1) it
    ''' takes the radio buttons. Any other flag saves Ini 0 and id 0.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim blnFlag As Boolean
        Dim intRevision_Ini As Short
        Dim intRevision_id As Short
        Dim strTargetTable As String

        intRevision_Ini = 0
        intRevision_id = 0
        ' Reset on every OK; only the case of a stored post-revision setting under an older
        ' revision sets it to 1.
        gintRevision_HikakuFlg = 0
        Select Case mintRevision_flg
            Case 0
                Select Case mintRevision_id_D
                    Case 0
                        intRevision_Ini = 0
                        intRevision_id = mintRevision_id
                    Case Else
                        ' Stored revision at least two behind the master and saved as
                        ' pre-revision. Example with master 5 and stored 3: No gives Ini 0 and id
                        ' 5, and Exit Select leaves the id_D Select. Yes does not exit, so the
                        ' older-revision branch below asks again and its answer decides.
                        If (mintRevision_id - mintRevision_id_D) >= 2 And mintRevision_Ini_D = 1 Then
                            'てしまい、古いマスタにあたる場合がある。マスタバックアップをしていないため、ないかもしれない。ない場合はマスタ作成時の価格でつくることになる。
                            If MsgBox("物件の作成時期が古いため、当時の価格を取得できない可能性があります。" & vbCrLf & _
                                      "「当時の価格」のまま作成しますか？" & vbCrLf & _
                                      "※「いいえ」を選択で、最新の価格となります。" _
                                      , MsgBoxStyle.YesNo + MsgBoxStyle.Question, "見積価格設定確認") = MsgBoxResult.Yes Then
                                intRevision_Ini = 1
                                intRevision_id = mintRevision_id_D
                            Else
                                intRevision_Ini = 0
                                intRevision_id = mintRevision_id
                                Exit Select
                            End If
                        End If
                        ' Same revision: Yes keeps pre-revision prices, and the master id equals
                        ' the stored id here.
                        If mintRevision_id_D = mintRevision_id Then
                            Select Case mintRevision_Ini_D
                                Case 1
                                    If MsgBox("本物件の見積書は価格改定(" & Format(mdtRevision_Date, "yyyy/M/d") & ")前の価格です。" & vbCrLf & _
                                               "このまま「改定前の価格」で作成しますか？" & vbCrLf & _
                                               "※「いいえ」を選択で、最新の価格となります。" _
                                               , MsgBoxStyle.YesNo + MsgBoxStyle.Question, "見積価格設定確認") = MsgBoxResult.Yes Then
                                        intRevision_Ini = 1
                                        intRevision_id = mintRevision_id
                                    Else
                                        intRevision_Ini = 0
                                        intRevision_id = mintRevision_id
                                    End If
                                Case 0
                                    intRevision_Ini = 0
                                    intRevision_id = mintRevision_id
                            End Select
                        Else
                            ' Stored revision older than the master: Yes keeps the stored id and
                            ' No moves to the master id. If the stored revision is newer, the
                            ' stored pair is saved unchanged without a prompt.
                            If mintRevision_id_D < mintRevision_id Then
                                Select Case mintRevision_Ini_D
                                    Case 1
                                        If MsgBox("本物件の見積書は価格改定(" & Format(mdtRevision_Date, "yyyy/M/d") & ")以前に作成されています。" & vbCrLf & _
                                                  "「当時の価格」のまま作成しますか？" & vbCrLf & _
                                                  "※「いいえ」を選択で、最新の価格となります。" _
                                                  , MsgBoxStyle.YesNo + MsgBoxStyle.Question, "見積価格設定確認") = MsgBoxResult.Yes Then
                                            intRevision_Ini = 1
                                            intRevision_id = mintRevision_id_D
                                        Else
                                            intRevision_Ini = 0
                                            intRevision_id = mintRevision_id
                                        End If
                                    Case 0
                                        ' Stored as post-revision under an older revision: Yes
                                        ' reads the old revision with Ini 0. The comparison flag
                                        ' becomes 1 whatever the answer.
                                        If MsgBox("本物件の見積書は価格改定(" & Format(mdtRevision_Date, "yyyy/M/d") & ")以前に作成されています。" & vbCrLf & _
                                                  "「当時の価格」のまま作成しますか？" & vbCrLf & _
                                                  "※「いいえ」を選択で、最新の価格となります。" _
                                                  , MsgBoxStyle.YesNo + MsgBoxStyle.Question, "見積価格設定確認") = MsgBoxResult.Yes Then
                                            '旧価格を取得するが、再計算後の金額はマスタの内容でも計算する
                                            intRevision_Ini = 0
                                            intRevision_id = mintRevision_id_D
                                        Else
                                            intRevision_Ini = 0
                                            intRevision_id = mintRevision_id
                                        End If
                                        gintRevision_HikakuFlg = 1
                                End Select
                            Else
                                'ｶｯｺ付の価格を読込
                                intRevision_Ini = mintRevision_Ini_D
                                intRevision_id = mintRevision_id_D
                            End If
                        End If
                End Select
            Case 1
                ' Panel shown: the checked button gives Ini, always paired with the master
                ' revision id.
                If optRevision_0.Checked = True Then
                    intRevision_Ini = 0
                Else
                    intRevision_Ini = 1
                End If
                intRevision_id = mintRevision_id
        End Select
        gcmd.CommandText = "UPDATE tblBukken SET " ''(html見積書等を消す時は""の中を空にしてOK。
        ' Makes sure tblMituSitei has a row, because the UPDATE below has no WHERE clause and
        ' would change nothing on an empty table. With several rows it rewrites all of them.
        strTargetTable = "tblMituSitei"
        gcmd.CommandText = "select * from " & strTargetTable
        gdbRD = gcmd.ExecuteReader()
        blnFlag = gdbRD.HasRows
        gdbRD.Close()
        If blnFlag = False Then
            ' gcmd is shared, so parameters left from an earlier command are cleared before the
            ' insert.
            gcmd.Parameters.Clear()
            gcmd.CommandText = "INSERT INTO " & strTargetTable & " (Revision_Ini) VALUES (0)"
            gcmd.ExecuteNonQuery()
        End If

        ' PlanGroupNo is saved with the pair so that Load can tell next time whether the group has
        ' changed.
        gcmd.CommandText = "UPDATE tblMituSitei SET "
        gcmd.CommandText &= " Revision_Ini=" & intRevision_Ini
        gcmd.CommandText &= ", Revision_id=" & intRevision_id
        gcmd.CommandText &= ", PlanGroupNo=" & L_W.PlanGroupNo
        gcmd.ExecuteNonQuery()

        SetReadRevision(0)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    ''' <summary>
    ''' Closes with Cancel and leaves tblMituSitei as it was loaded.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gathers the stored and master values into the fields and presets the buttons. Tag stays
    ''' "Start" until the end, so the CheckedChanged handler stays silent while buttons are set in
    ''' code.
    ''' </summary>
    Private Sub frmRevisionSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strWork As String
        Dim strJoken As String
        Dim strTableName As String
        Dim strSQL As String
        Dim intRec_id As Short

        Me.Tag = "Start"

        Me.ControlBox = False

        optRevision(0) = optRevision_0
        optRevision(1) = optRevision_1

        gcmd.CommandText = "select * from tblMituSitei"
        gdbRD = gcmd.ExecuteReader()
        ' No stored row: treat the project as pre-revision prices of revision 1 with no group.
        If gdbRD.HasRows = False Then
            optRevision(1).Checked = True
            mintRevision_Ini_D = 1
            mintRevision_id_D = 1
            mintRevision_GroupNo = 0
        Else
            ' Every row is read, so with several rows the last one wins.
            Do While gdbRD.Read
                If CIntSafty(gdbRD.Item("Revision_Ini").ToString) = 1 Then
                    optRevision(1).Checked = True
                    mintRevision_Ini_D = 1
                Else
                    optRevision(0).Checked = True
                    mintRevision_Ini_D = 0
                End If
                mintRevision_id_D = CIntSafty(gdbRD.Item("Revision_id").ToString)
                mintRevision_GroupNo = CIntSafty(gdbRD.Item("PlanGroupNo").ToString)
            Loop
        End If
        gdbRD.Close()

        ' Both master databases are opened. Plan group 1 reads from PES and any other group from
        ' SP, and both connections are closed once the row is read.
        Call OpenAutoPESDB()
        Call OpenAutoSPDB()
        If L_W.PlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        gcmdMstHinAuto.CommandText = "select * from tblHinGroupName_ACHRate WHERE GroupNo=" & L_W.PlanGroupNo & " ORDER BY RecNo"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
        ' Only the first row by RecNo is used; with no row the three master fields stay 0.
        Do While gdbRDMstHinAuto.Read
            mintRevision_flg = CIntSafty(gdbRDMstHinAuto.Item("Revision_flg").ToString)
            mintRevision_Ini = CIntSafty(gdbRDMstHinAuto.Item("Revision_ini").ToString)
            mintRevision_id = CIntSafty(gdbRDMstHinAuto.Item("Revision_id").ToString)
            Exit Do
        Loop
        gdbRDMstHinAuto.Close()
        If gcnMstHinAutoPESDatabase.State = ConnectionState.Open Then gcnMstHinAutoPESDatabase.Close()
        If gcnMstHinAutoSPDatabase.State = ConnectionState.Open Then gcnMstHinAutoSPDatabase.Close()

        gcmdMst.CommandText = "select * from tbl_Price_Revision_Date WHERE Revision_id=" & mintRevision_id & " ORDER BY Revision_id"
        gdbRDMst = gcmdMst.ExecuteReader
        Do While gdbRDMst.Read
            mdtRevision_Date = gdbRDMst.Item("Revision_Date")
            Exit Do
        Loop
        gdbRDMst.Close()
        lblRevision_Date.Text = "(" & Format(mdtRevision_Date, "yyyy/M/d") & ")"

        ' Flag 1 shows the panel and may change the preset. Example in the same group: stored
        ' revision 2 with Ini 0 and master revision 3 means the stored setting is older, so Ini_D
        ' becomes 1 and the pre-revision button is checked.
        Select Case mintRevision_flg
            Case 0
                panRevision.Visible = False
            Case 1
                panRevision.Visible = True
                ' Group changed since the setting was saved. With no saved group and stored id 0
                ' or 1, the master's initial price is taken. With another saved group, a
                ' post-revision setting under an older revision becomes pre-revision; otherwise
                ' the master's initial price is taken.
                If mintRevision_GroupNo <> L_W.PlanGroupNo Then
                    If mintRevision_GroupNo = 0 Then
                        If mintRevision_id_D = 0 Then
                            mintRevision_Ini_D = mintRevision_Ini ' 初期化時の価格：0:改定後,1：改定前
                            optRevision(mintRevision_Ini_D).Checked = True
                        ElseIf mintRevision_id_D = 1 Then
                            mintRevision_Ini_D = mintRevision_Ini ' 初期化時の価格：0:改定後,1：改定前
                            optRevision(mintRevision_Ini_D).Checked = True
                        End If
                    Else
                        If mintRevision_id_D < mintRevision_id And mintRevision_Ini_D = 0 Then
                            ' pes 改定後　sp 改定前　の場合
                            mintRevision_Ini_D = 1 ' sp 改定前に修正
                            optRevision(mintRevision_Ini_D).Checked = True
                        Else

                            ' pes/spともにそのまま
                            mintRevision_Ini_D = mintRevision_Ini ' 初期化時の価格：0:改定後,1：改定前
                            optRevision(mintRevision_Ini_D).Checked = True
                        End If
                    End If
                Else
                    If mintRevision_id_D < mintRevision_id And mintRevision_Ini_D = 0 Then
                        mintRevision_Ini_D = 1
                        optRevision(mintRevision_Ini_D).Checked = True
                    End If
                End If
        End Select

        ' Clearing Tag lets later clicks by the user raise the message.
        Me.Tag = ""

    End Sub

    ''' <summary>
    ''' Handles both buttons. A switch fires for both, but only the newly checked one passes the
    ''' Checked test, so the user sees one message.
    ''' </summary>
    Private Sub optRevision_0_CheckedChanged(sender As Object, e As EventArgs) Handles optRevision_0.CheckedChanged, optRevision_1.CheckedChanged
        Dim strWork As String
        Dim strName As String
        strWork = ""

        strName = sender.name

        ' Skipped while Load is setting buttons and whenever the panel is hidden.
        If Me.Tag <> "" Then Exit Sub
        If panRevision.Visible = False Then Exit Sub
        If sender.checked = True Then
            strWork = "価格設定が変更されました。"
            MsgBox(strWork, MsgBoxStyle.Information, "価格設定")
        End If

    End Sub

End Class
