' Fills the candidate list grid flexKiki when one of three buttons is clicked, with part numbers
' for the main unit, the hood or the switch. The click first locks the other selection controls.
' It reads the filter choices from combos and option buttons and builds SQL text by concatenation.
' Rows from the shared reader gdbRDMst are then copied into the grid. Finished rows are pruned
' with getMescNew and tagged with a production category, and the first row is selected and passed
' to flexKiki_ClickEvent. Each reader must be closed before the next ExecuteReader on the same
' command, and every no-match path re-enables the cmdHontai buttons before exiting.
Option Strict Off
Option Explicit On

Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles all three cmdHontai buttons. The sender's name picks the mode unless mintHoodPes_Chg
    ''' is 1, which forces hood mode and skips the whole setup block (control locking, kind check,
    ''' kiki-type query).
    ''' </summary>
    Private Sub cmdHontai_0_Click( _
                ByVal Sender As Object, ByVal e As System.EventArgs) Handles _
                cmdHontai_0.Click, cmdHontai_1.Click, cmdHontai_2.Click


        Dim wIndex As Short
        Dim wkHDType As Short
        Dim wLine As Short
        Dim L_intKaigi As Short
        Dim intHoodPN As Short
        Dim intTanka As Integer
        Dim wkZaisitu As Short
        Dim wkHasSw As Short
        Dim wHasGari As Short
        Dim wId As Short
        Dim wkFD As Short
        Dim wkHod_KikiFlg As Short
        ' Set to 1 for device kinds that take the reduced hood query below, where the mesh, louver
        ' and use filters are dropped. It is set from the combo at 126, and again from the main
        ' unit's KikiFlg_N in hood mode.
        Dim wkSw As Short = 0
        Dim wFlg_Jouji As Short
        Dim wkZansitu As Short
        Dim wkCAD As Short
        Dim wkColor As String
        Dim strHDType As String
        Dim strBikou As String = ""
        ' Holds 101 entries, indexes 0 to 100. It is filled from index 0 upward while wBlankPNNum
        ' counts how many entries are valid.
        Dim KikiFlgSet(100) As Integer
        Dim SetHinban() As String = {"", "", "", "", "", "", "", "", "", "", _
                                     "", "", "", "", "", "", "", "", "", ""}
        ' ReDim without Preserve replaces the twenty-element literal with 101 Nothing entries.
        ' Only main-unit mode later clears indexes 0 to 99 to "".
        ReDim SetHinban(100)
        Dim IndexKiki As Short = 0
        Dim wBlankPNNum As Short = 0
        Dim wGroupOpen As Short = 0
        Dim strHoodPN As String = ""
        Dim strMainPN As String
        Dim wHinban_H As String
        Dim w_IsPES As Short
        Dim strHoodName As String

        Dim wkFuzoku_Green As Short
        Dim wkFD_Ins As Short
        Dim KetteiFD As Short
        Dim wkZanSitu_Flag As Short
        Dim wFuzoku_FD As Short
        Dim wkIndex As Integer
        Dim wkVB As Short
        Dim wkHinban As String

        Dim KetteiFD2 As Short
        Dim wFuzoku_FD2 As Short
        Dim wkFD_Ins2 As Short
        Dim wkVB2 As Short

        Dim wkSwType As String
        Dim wWinTitle As String


        ' In pipe-hood mode wkSw stays 0 here and is decided only from the main unit's record
        ' inside the hood branch.
        If Me.mintHoodPes_Chg = 1 Then              'パイプフードの場合
            wkHDType = 1
        Else
            ' Sender is late bound under Option Strict Off. A sender with any other name leaves
            ' wkHDType at its default 0, which means main-unit mode.
            Select Case Sender.name                       'クリックボタンで本体品番変更か、フードスイッチ品番変更かを判断
                Case "cmdHontai_0" : wkHDType = 0       '0=本体品番
                Case "cmdHontai_1" : wkHDType = 1       '1=フード品番
                Case "cmdHontai_2" : wkHDType = 2       '2=スイッチ品番

            End Select
            '機器種類が選択されていなければ戻る
            If cboKikiSyu.SelectedIndex = -1 Then
                ' Exits before any control has been locked, so the form stays fully usable after
                ' this message.
                MsgBox("「機器種類」が選択されていません。" & vbCrLf & _
                       "「品番変更」の前に 機器種類を選択してください。", _
                        MsgBoxStyle.Information, "機器種類確認")
                Exit Sub
            End If

            ' Locks every filter and action control while the candidate list is open. The failure
            ' paths below re-enable only the cmdHontai buttons and leave the rest to
            ' cmdSelect_0_Click.
            cboColor.Enabled = False
            cboShape.Enabled = False
            cboUse.Enabled = False

            gboxFD.Enabled = False

            cboZaisitu.Enabled = False
            gboxGarari.Enabled = False
            gboxAmi.Enabled = False

            cboKikiSyu.Enabled = False
            cboLH.Enabled = False

            cboRoomType.Enabled = False
            cboSw.Enabled = False
            cboFYVB.Enabled = False

            cmdApply.Enabled = False

            For wIndex = 0 To 2
                cmdHontai(wIndex).Enabled = False
            Next
            cmdSentei.Enabled = False
            cmdDuctCalc.Enabled = False
            txtMax.Enabled = False

            ' Shows the candidate frame before any query runs, so a failure below still leaves it
            ' visible until cmdSelect_0_Click is called.
            fraKiki.Visible = True                      '機器一覧を表示
            cmdSelect_1.Enabled = True                  '機器一覧再表示ボタンを有効
            ' The redisplay button is disabled only when hood mode follows a hood change flagged
            ' by mintFoodChg = 1.
            If wkHDType = 1 And mintFoodChg = 1 Then
                cmdSelect_1.Enabled = False
            Else
                If cmdSelect_1.Enabled = False Then
                    '再表示ボタンを有効
                    cmdSelect_1.Enabled = True
                End If
            End If

            ' Cleared right after it is read, so the disabled redisplay button applies to this one
            ' click only.
            mintFoodChg = 0

            If cboKikiSyu.SelectedIndex = -1 Then
                cboKikiSyu.SelectedIndex = 0
            End If
            ' lstKikiType is read at the same index as the combo, so the two lists must stay
            ' parallel. The item is narrowed to Short implicitly.
            wkHod_KikiFlg = lstKikiType.Items(cboKikiSyu.SelectedIndex)

            '(1)=スリム、(23)=引違い、(12)=引き切り
            If (wkHod_KikiFlg = 1 Or wkHod_KikiFlg = 23 Or wkHod_KikiFlg = 12) Then
                wkSw = 1
            End If

            ' The PES hood checkbox is shown only in hood mode with eco mode 1, and it always
            ' starts unchecked. Its state later picks the group number passed to getMescNew.
            If wkHDType = 1 Then
                chkKikiListPesHood.Checked = False
                If gIni.intEcoMode = 1 Then
                    chkKikiListPesHood.Visible = True
                    If L_W.PlanGroupNo = 1 Then
                        chkKikiListPesHood.Enabled = False
                    Else
                        chkKikiListPesHood.Enabled = True
                    End If
                Else
                    chkKikiListPesHood.Visible = False
                End If
            Else
                chkKikiListPesHood.Visible = False
            End If

            '本体品番変更でまず機器種類に一致した品番を抽出する。
            If wkHDType = 0 Then

                For wIndex = 0 To 99
                    KikiFlgSet(wIndex) = 0
                    SetHinban(wIndex) = ""
                Next

                ' Node 1 is read when gintHinbanSw is 0 and Node 2 otherwise. The same switch
                ' decides at 288 whether the Flg_Jouji filter applies.
                If gintHinbanSw = 0 Then
                    IndexKiki = 1
                Else
                    IndexKiki = 2
                End If

                wBlankPNNum = 0

                strMainPN = ""
                w_IsPES = 0
                ' A checked chkKikiListPes forces group 1, otherwise the plan's group number is
                ' used. The value chooses between the PES and SP connections and is also the
                ' GroupNo filter.
                If chkKikiListPes.Checked = True Then
                    w_IsPES = 1
                Else
                    w_IsPES = L_W.PlanGroupNo
                End If

                If w_IsPES = 1 Then
                    gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
                Else
                    gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
                End If

                With gcmdMstHinAuto
                    ' The combo text is embedded with its apostrophes doubled, so a kind name such
                    ' as O'X stays inside the quoted literal.
                    .CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & w_IsPES & " AND Node=" & IndexKiki & " AND NodeName='" & Replace(cboKikiSyu.Text, "'", "''") & "' Order by Node,RecNo"
                End With
                ' Each row adds one entry to the parallel arrays. The entry is either a MainPN or
                ' a KikiFlg_N, and each becomes one OR alternative in the query built below.
                gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
                While gdbRDMstHinAuto.Read
                    KikiFlgSet(wBlankPNNum) = gdbRDMstHinAuto.Item("KikiFlg_N").ToString()
                    SetHinban(wBlankPNNum) = gdbRDMstHinAuto.Item("MainPN").ToString()
                    wBlankPNNum = wBlankPNNum + 1
                End While
                gdbRDMstHinAuto.Close()
            End If
        End If

        '粉体室用
        wkFD = 0
        ' wkFD is 1 only when optFD_1 is checked. It decides below which Fuzoku_FD values a hood
        ' row must have.
        If optFD_1.Checked = True Then wkFD = 1

        '材質
        wkZaisitu = 0
        ' A value of -1 marks an unset filter, and every later "<> -1" test then leaves out the
        ' matching AND clause. When a material is chosen, its code comes from lstZaiCode at the
        ' same index.
        If cboZaisitu.SelectedIndex = -1 Then
            wkZaisitu = -1
        Else
            wkZaisitu = CIntSafty(Me.lstZaiCode.Items().Item(cboZaisitu.SelectedIndex))
        End If

        '形状
        wkHasSw = 0
        ' The shape code is taken as it stands for the full hood query. The reduced query at 753
        ' remaps it.
        If cboShape.SelectedIndex = -1 Then
            wkHasSw = -1
        Else
            wkHasSw = CIntSafty(Me.lstShapeCode.Items().Item(cboShape.SelectedIndex))
        End If

        '用途
        wkCAD = 0
        ' When wkSw is 1 the use filter is always off, whatever the combo shows.
        If wkSw = 1 Then
            wkCAD = -1
        Else
            If cboUse.SelectedIndex = -1 Then
                wkCAD = -1
            Else
                wkCAD = CIntSafty(Me.lstUseCode.Items().Item(cboUse.SelectedIndex))
            End If

        End If

        'ガラリ、網
        wHasGari = 0

        ' Tri-state value: 1 when optGarari_1 is checked, 0 when optGarari_0 is checked, -1 when
        ' neither is checked or wkSw is 1.
        If wkSw = 1 Then
            wHasGari = -1
        Else
            If optGarari_1.Checked = True Then
                wHasGari = 1
            ElseIf optGarari_0.Checked = True Then
                wHasGari = 0
            Else
                wHasGari = -1
            End If
        End If
        ' Mesh is handled the same way: 1 or 0 from the option buttons, -1 for no filter or when
        ' wkSw is 1.
        wId = 0
        If wkSw = 1 Then
            wId = -1
        Else
            If optAmi_1.Checked = True Then
                wId = 1
            ElseIf optAmi_0.Checked = True Then
                wId = 0
            Else
                wId = -1
            End If
        End If
        'カラー
        Select Case cboColor.Text

            Case Is = "ﾎﾜｲﾄ系" : wkColor = "W"
            Case Is = "ﾍﾞｰｼﾞｭ系" : wkColor = "C"
            Case Is = "黒" : wkColor = "K"
            Case Else : wkColor = ""

        End Select
        ' 室タイプ
        Select Case cboRoomType.Text
            Case Is = "個室", "通気なし", "個別" : wkZansitu = 0
            Case Is = "共用室", "通気あり" : wkZansitu = 1
            Case Is = "台所" : wkZansitu = 2
            Case Is = "トイレ" : wkZansitu = 3
            Case Is = "洗面所" : wkZansitu = 4
            Case Is = "浴室" : wkZansitu = 5
            Case Is = "階段ホール" : wkZansitu = 6
            Case Is = "納戸" : wkZansitu = -1
            Case Is = "その他" : wkZansitu = 19
            Case Else
                wkZansitu = -1
        End Select


        ' The mode is stored before any query runs, so mintSenSw holds this click's mode even when
        ' a branch below exits early.
        mintSenSw = wkHDType

        strHDType = ""
        wFlg_Jouji = 0

        '本体 or フード or スイッチ
        Select Case wkHDType

            Case Is = 0
                '本体選択
                '先頭行空ける
                flexKiki.Rows.Count = 1
                ' Row 0 is the header and wLine is the next row to write. Rows.Count is kept one
                ' past wLine, which leaves a blank spare row that is removed at 1105.
                wLine = 1
                flexKiki.Rows.Count = wLine + 1
                ' Parameters are cleared because every filter value below is concatenated straight
                ' into the text.
                gcmdMst.Parameters.Clear()
                gcmdMst.CommandText = "select * from MstHinS0New"
                ' When gintHinbanSw is 1 no Flg_Jouji filter is added, so the group below must
                ' open with WHERE instead of AND.
                If gintHinbanSw = 1 Then
                Else
                    gcmdMst.CommandText = gcmdMst.CommandText & _
                    " WHERE Flg_Jouji=1"
                End If

                ' Builds one bracketed OR group from the rows read above. The first row that
                ' carries a MainPN or a nonzero KikiFlg_N opens it with "WHERE ( (" or "AND ( (",
                ' and the group is closed only if it was opened. Example with
                ' gintHinbanSw 0 and rows MainPN A then KikiFlg_N 5: "... WHERE Flg_Jouji=1 AND (
                ' ( MainPN='A' ) OR ( KikiFlg_N=5 ) ) ORDER BY MainPN".
                If wBlankPNNum > 0 Then
                    For wIndex = 0 To wBlankPNNum - 1
                        If Trim(SetHinban(wIndex)) <> "" Then
                            If wGroupOpen = 0 Then
                                wGroupOpen = 1
                                If gintHinbanSw = 1 Then    '全体
                                    gcmdMst.CommandText = gcmdMst.CommandText & _
                                           " WHERE ( ( MainPN='" & Replace(SetHinban(wIndex), "'", "''") & "'"
                                Else
                                    gcmdMst.CommandText = gcmdMst.CommandText & _
                                       " AND ( ( MainPN='" & Replace(SetHinban(wIndex), "'", "''") & "'"
                                End If
                            Else
                                gcmdMst.CommandText = gcmdMst.CommandText & _
                                   " OR ( MAinPN='" & Replace(SetHinban(wIndex), "'", "''") & "'"
                            End If
                            gcmdMst.CommandText = gcmdMst.CommandText & " )"
                        Else
                            '機種による絞込み
                            If KikiFlgSet(wIndex) <> 0 Then
                                If wGroupOpen = 0 Then
                                    wGroupOpen = 1
                                    If gintHinbanSw = 1 Then    '全体
                                        gcmdMst.CommandText = gcmdMst.CommandText & _
                                              " WHERE ( ( KikiFlg_N=" & KikiFlgSet(wIndex)
                                    Else
                                        gcmdMst.CommandText = gcmdMst.CommandText & _
                                               " AND ( ( KikiFlg_N=" & KikiFlgSet(wIndex)
                                    End If
                                Else
                                    gcmdMst.CommandText = gcmdMst.CommandText & _
                                           " OR ( KikiFlg_N=" & KikiFlgSet(wIndex)
                                End If
                                gcmdMst.CommandText = gcmdMst.CommandText & " )"
                            End If

                        End If
                    Next
                    If wGroupOpen = 1 Then gcmdMst.CommandText = gcmdMst.CommandText & " )"
                End If
                gcmdMst.CommandText = gcmdMst.CommandText & " ORDER BY MainPN"
                gdbRDMst = gcmdMst.ExecuteReader         '本体品番取得
                ' The reader is closed before cmdSelect_0_Click runs, because that handler may use
                ' the same shared reader. cmdSelect_1 is passed as the sender.
                If gdbRDMst.HasRows() = False Then
                    MsgBox("該当の品番がありません。", MsgBoxStyle.Exclamation, "本体品番変更")

                    gdbRDMst.Close()
                    cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                    Exit Sub

                Else
                    '本体品番から品名、単価を抽出し、機器リストに表示
                    Do While gdbRDMst.Read()
                        '------------------------------------------------------------
                        '本体品番
                        '------------------------------------------------------------
                        flexKiki.SetData(wLine, 2, gdbRDMst.Item("MainPN").ToString())
                        '------------------------------------------------------------
                        '品名
                        '------------------------------------------------------------
                        flexKiki.SetData(wLine, 3, gdbRDMst.Item("PName2").ToString() & gdbRDMst.Item("PName3").ToString())
                        'ダクト径による品番あり
                        strHoodPN = gdbRDMst.Item("MainPN").ToString() & gdbRDMst.Item("CRName").ToString() & gdbRDMst.Item("LVMainPN").ToString()
                        '------------------------------------------------------------
                        '単価
                        '------------------------------------------------------------
                        'ダクト径による単価検索
                        intTanka = GetTanka(strHoodPN)
                        ' The pattern groups thousands and always shows at least one digit, so
                        ' 1234567 becomes "1,234,567" and 0 becomes "0".
                        flexKiki.Item(wLine, 6) = Format(intTanka, "###,##0")
                        ' Column 7 shows a circle when the row has a CRType and a dash otherwise.
                        ' Its header is set at 1017.
                        If gdbRDMst.Item("CRType").ToString() <> "" Then
                            flexKiki.Item(wLine, 7) = "　　○"
                        Else
                            flexKiki.Item(wLine, 7) = "　　－"
                        End If

                        ' Column 4 holds the combined MainPN, CRName and LVMainPN key that was
                        ' priced above. For example, MainPN X with CRName Y and a blank LVMainPN
                        ' gives XY. This column is hidden by width 0 at 1004.
                        flexKiki.Item(wLine, 4) = strHoodPN
                        ' After each row wLine moves down and Rows.Count stays one larger, so the
                        ' blank spare row keeps trailing the data.
                        wLine = wLine + 1
                        flexKiki.Rows.Count = wLine + 1
                    Loop
                End If
                gdbRDMst.Close()                               '本体品番取得を終了

            Case Is = 1

                'フード時
                wHinban_H = Trim(lblHinbanPN.Text)         '本体品番をセット
                ' Looks up the main unit currently shown in lblHinbanPN by exact MainPN.
                ' Apostrophes are doubled as in the other queries.
                gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(wHinban_H, "'", "''") & "'"
                gdbRDMst = gcmdMst.ExecuteReader
                '本体情報が抽出できない場合
                If gdbRDMst.HasRows() = False Then
                    ' The restore pattern used by every failure path re-enables each cmdHontai
                    ' button whose label has text. Button 1 is also re-enabled when
                    ' lblHinban(1).Tag is not blank, so the hood button stays usable after its
                    ' text is cleared.
                    MsgBox("本体情報が読みこめません。", MsgBoxStyle.Exclamation, "フード品番変更")
                    '本体品番変更が有効な場合、本体品番タブを有効に戻す
                    gdbRDMst.Close()
                    For wIndex = 0 To 2
                        If Trim(lblHinban(wIndex).Text) <> "" Then
                            cmdHontai(wIndex).Enabled = True
                        End If
                    Next
                    If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                        cmdHontai(1).Enabled = True
                    End If
                    cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                    Exit Sub
                End If
                While gdbRDMst.Read()

                    '本体品番が優先
                    If intHoodPN > 0 Then
                        If AnsiLeftB(gdbRDMst.Item("MainPN").ToString(), intHoodPN - 1) <> AnsiLeftB(wHinban_H, intHoodPN - 1) Then
                            MsgBox("本体情報が読みこめません。", MsgBoxStyle.Exclamation, "フード品番変更")
                            gdbRDMst.Close()
                            For wIndex = 0 To 2
                                If Trim(lblHinban(wIndex).Text) <> "" Then
                                    cmdHontai(wIndex).Enabled = True
                                End If
                            Next
                            If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                                cmdHontai(1).Enabled = True
                            End If
                            cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                            Exit Sub
                        End If
                    End If
                    ' A NULL HDType means this main unit takes no hood. The label text is cleared
                    ' first, so the restore loop can re-enable button 1 only through its Tag.
                    If IsDBNull(gdbRDMst.Item("HDType")) Then
                        ' ﾌｰﾄﾞがついていない
                        MsgBox("ﾌｰﾄﾞがつきません。", MsgBoxStyle.Exclamation, "フード品番変更")

                        gdbRDMst.Close()
                        lblHinban(1).Text = ""
                        For wIndex = 0 To 2
                            If Trim(lblHinban(wIndex).Text) <> "" Then
                                cmdHontai(wIndex).Enabled = True
                            End If
                        Next
                        If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                            cmdHontai(1).Enabled = True
                        End If
                        cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                        Exit Sub
                    End If

                    ' Kokei is the duct size that every hood query below filters on. A value of 0,
                    ' including text that CIntSafty cannot convert, aborts after the required-air
                    ' figures are reset to 0.00 and recalculated by calNeed.
                    L_intKaigi = CIntSafty(gdbRDMst.Item("Kokei").ToString())
                    If L_intKaigi = 0 Then
                        MsgBox("本体の口径が取得できません。", MsgBoxStyle.Exclamation, "フード品番変更")

                        gdbRDMst.Close()
                        flexHinban.Rows.Count = 1
                        lblQOut.Text = Format(0, "0.00")
                        lblQ.Text = Format(0, "0.00")
                        lblQIn.Text = Format(0, "0.00")
                        calNeed()
                        For wIndex = 0 To 2
                            If Trim(lblHinban(wIndex).Text) <> "" Then
                                cmdHontai(wIndex).Enabled = True
                            End If
                        Next
                        If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                            cmdHontai(1).Enabled = True
                        End If
                        cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                        Exit Sub
                    End If


                    '本体がすでにフードと組み合わせる品番を含む場合
                    If Trim(gdbRDMst.Item("HDType").ToString()) <> "" Then
                        strHDType = Trim(gdbRDMst.Item("HDType").ToString())
                    Else
                        strHDType = ""
                    End If
                    '機種フラグから機種種類を取得

                    mintKikiFlg = GetKikiType(gdbRDMst.Item("KikiFlg_N").ToString())
                    'フードかどうか
                    If (mintKikiFlg = 1 Or mintKikiFlg = 23 Or mintKikiFlg = 12 Or mintKikiFlg = 120) Then
                        wkSw = 1
                    End If
                    ' This must follow the test above, so that the override back to 0 wins. The
                    ' loop reads every row, and the last row's HDType and Kokei are the ones used
                    ' below.
                    If IsKityou_14ZTB(CLngSafty(gdbRDMst.Item("KikiFlg_N").ToString())) = 1 Then wkSw = 0  '２．４ｍスリム排煙口は排煙つき
                End While
                ' Closed here because the next ExecuteReader reuses gcmdMst.
                gdbRDMst.Close()
                ' 機器一覧の初期化
                flexKiki.Rows.Count = 1
                wLine = 1
                flexKiki.Rows.Count = wLine + 1

                wBlankPNNum = 0

                '機種制限
                For wIndex = 0 To 99
                    ' Cleared so that kinds left from main-unit mode cannot enter the hood filter.
                    ' Only the first wBlankPNNum entries are read below.
                    KikiFlgSet(wIndex) = 0
                Next

                ' A blank HDType leaves wBlankPNNum at 0, so the hood query runs without any kind
                ' restriction.
                If strHDType <> "" Then

                    'フードの組み合わせがある機種を取得
                    gcmdMst.CommandText = "select * from MstHinS2L WHERE HDType ='" & Replace(strHDType, "'", "''") & "'"
                    gdbRDMst = gcmdMst.ExecuteReader
                    '機種が取得できた場合
                    If gdbRDMst.HasRows() = False Then
                    Else
                        While gdbRDMst.Read()
                            KikiFlgSet(wBlankPNNum) = gdbRDMst.Item("KikiFlg_N")
                            wBlankPNNum = wBlankPNNum + 1
                        End While
                    End If
                    gdbRDMst.Close()                   '機種を終了

                End If

                wFlg_Jouji = 0
                strHoodName = ""
                ' When wkSw is 0, the full filter set (material, shape, use, louver, mesh) is
                ' applied. When it is 1, the reduced query in the Else branch is used.
                If wkSw = 0 Then
                    wFuzoku_FD = 0
                    KetteiFD = 0
                    wkFD_Ins = 0
                    wkZanSitu_Flag = 0
                    wkFuzoku_Green = 0

                    'フードを抜き出す
                    gcmdMst.CommandText = "select * from tbl_Hood WHERE duct=" & L_intKaigi

                    If wFlg_Jouji = 1 Then
                    Else
                        If wkZaisitu <> -1 Then
                            gcmdMst.CommandText = gcmdMst.CommandText & " AND Zaisitu=" & wkZaisitu
                        End If
                        If wkHasSw <> -1 Then
                            gcmdMst.CommandText = gcmdMst.CommandText & " AND Keijyou=" & wkHasSw
                        End If
                        ' The use filter is skipped for -1 and also for 999; both values mean the
                        ' hood query is not narrowed by use.
                        If wkCAD <> -1 And wkCAD <> 999 Then
                            gcmdMst.CommandText = gcmdMst.CommandText & " AND Youto=" & wkCAD
                        End If

                        ' Choosing a louver requires Fuzoku_Garari = 1, while choosing none only
                        ' excludes 1. Under SQL rules, a NULL Fuzoku_Garari satisfies neither
                        ' test.
                        If wHasGari <> -1 Then
                            If wHasGari = 1 Then
                                gcmdMst.CommandText = gcmdMst.CommandText & _
                                " AND Fuzoku_Garari=" & wHasGari
                            Else
                                gcmdMst.CommandText = gcmdMst.CommandText & _
                                " AND Fuzoku_Garari<>1"
                            End If
                        End If

                        ' Both tests are exclusions. A hypothetical Fuzoku_Musiami of 2 would pass
                        ' either choice, while 0 and 1 pass only the matching choice.
                        If wId <> -1 Then
                            If wId = 1 Then
                                gcmdMst.CommandText = gcmdMst.CommandText & _
                                " AND Fuzoku_Musiami<>0"
                            Else
                                gcmdMst.CommandText = gcmdMst.CommandText & _
                                " AND Fuzoku_Musiami<>1"
                            End If
                        End If
                    End If

                    '機種制限
                    If wBlankPNNum > 0 Then
                        ' The parenthesis opens with the entry at index 0, and each later nonzero
                        ' entry adds an OR. For example, kinds 10 and 20 give " AND (
                        ' KikiFlg_N=10 OR  KikiFlg_N=20 )".
                        For wIndex = 0 To wBlankPNNum - 1
                            If KikiFlgSet(wIndex) <> 0 Then
                                If wIndex = 0 Then
                                    gcmdMst.CommandText = gcmdMst.CommandText & _
                                    " AND (  KikiFlg_N=" & KikiFlgSet(wIndex)
                                Else
                                    gcmdMst.CommandText = gcmdMst.CommandText & _
                                    " OR  KikiFlg_N=" & KikiFlgSet(wIndex)
                                End If
                            End If
                        Next
                        gcmdMst.CommandText = gcmdMst.CommandText & " )"
                    End If

                    gcmdMst.CommandText = gcmdMst.CommandText & " ORDER BY Hinban_H"
                    gdbRDMst = gcmdMst.ExecuteReader

                    'フード抽出
                    If gdbRDMst.HasRows() = False Then
                        ' In pipe-hood mode this path exits after clearing the hood label, without
                        ' calling cmdSelect_0_Click. When the PES hood checkbox is visible, only
                        ' the redisplay button is enabled, so the user can toggle the checkbox and
                        ' query again.
                        MsgBox("該当の品番がありません。" & vbCrLf & _
                               "条件を変更して下さい。", MsgBoxStyle.Exclamation, "フード品番変更")


                        gdbRDMst.Close()
                        For wIndex = 0 To 2
                            If Trim(lblHinban(wIndex).Text) <> "" Then
                                cmdHontai(wIndex).Enabled = True
                            End If
                        Next
                        If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                            cmdHontai(1).Enabled = True
                        End If
                        lblHinban(1).Text = ""
                        leadHinban(1).Bitmap = 0
                        If lblDuct.Visible <> True Then
                            Call GetItiran_Rev()
                        End If
                        If mintHoodPes_Chg = 1 Then '排煙パイプ
                            Exit Sub
                        End If
                        If chkKikiListPesHood.Visible = True Then
                            cmdSelect_1.Enabled = True
                        Else
                            cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                        End If

                        Exit Sub
                    End If

                    While gdbRDMst.Read
                        ' Errors in a row continue at the next statement. Trapping is switched off
                        ' again only when a row is written, so Resume Next can stay active for
                        ' later rows.
                        On Error Resume Next

                        ' Reset for every row. It acts as the show-this-row flag, and each later
                        ' filter can only clear it.
                        wFuzoku_FD = 0
                        ' ●必要なフード品番
                        If wkFD = 0 Then
                            If IsDBNull(gdbRDMst.Item("Fuzoku_FD")) Then
                                wFuzoku_FD = 1
                                KetteiFD = 0
                            ElseIf gdbRDMst.Item("Fuzoku_FD") = 0 Then
                                wFuzoku_FD = 1
                                KetteiFD = 0
                            End If
                        Else
                            If IsDBNull(gdbRDMst.Item("Fuzoku_FD")) = False Then

                                '------------------------------
                                ' 粉体室用フード
                                '------------------------------
                                If gdbRDMst.Item("Fuzoku_FD") >= 1 Then
                                    wFuzoku_FD = 1
                                    KetteiFD = gdbRDMst.Item("Fuzoku_FD")
                                End If
                            End If
                        End If

                        ' 付属品番
                        wkHinban = gdbRDMst.Item("Hinban_H").ToString()

                        '-------------------------------
                        ' FYVB
                        '-------------------------------

                        wkVB = CIntSafty(gdbRDMst.Item("VB").ToString())

                        ' Selection 0 keeps VB 0 or 3 and selection 1 keeps VB 1 or 3. Selection 2
                        ' keeps VB 2 or 3, but only when frmMain.mintOtherFD_Disp is 1. With no
                        ' selection (-1), nothing is filtered. wkFD_Ins notes that at least one
                        ' row was dropped here.
                        Select Case cboFYVB.SelectedIndex

                            Case 0 '可
                                If wkVB <> 0 And wkVB <> 3 Then
                                    wFuzoku_FD = 0
                                    wkFD_Ins = 1
                                End If

                            Case 1 '不可
                                If wkVB <> 1 And wkVB <> 3 Then
                                    wFuzoku_FD = 0
                                    wkFD_Ins = 1
                                End If

                            Case 2 'その他
                                If frmMain.mintOtherFD_Disp = 1 Then
                                    If wkVB <> 2 And wkVB <> 3 Then
                                        wFuzoku_FD = 0
                                        wkFD_Ins = 1
                                    End If
                                Else
                                End If
                        End Select


                        wkIndex = CLngSafty(gdbRDMst.Item("KikiFlg_N").ToString())

                        ' Rows of this kind are kept only while cmdDuctCalc is visible.
                        If wkIndex = 143400 Then
                            If cmdDuctCalc.Visible = True Then

                            Else
                                wFuzoku_FD = 0
                            End If

                        End If

                        ' Column 2 gets the hood number. Columns 4, 10, 9, 5 and 8 get names
                        ' looked up by SetCodeFiguretoName under the given category keys, and
                        ' column 1 gets the Comment. Columns 3 and 6 are filled after the loop.
                        If wFuzoku_FD = 1 Then
                            flexKiki.SetData(wLine, 2, gdbRDMst.Item("Hinban_H").ToString())
                            strHoodName = SetCodeFiguretoName("Hood_Fuzoku_FD", CStr(KetteiFD))
                            flexKiki.Item(wLine, 4) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Youto", gdbRDMst.Item("Youto").ToString())
                            flexKiki.Item(wLine, 10) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Keijyou", gdbRDMst.Item("Keijyou").ToString())
                            flexKiki.Item(wLine, 9) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Fuzoku_Musiami", gdbRDMst.Item("Fuzoku_Musiami").ToString())
                            flexKiki.Item(wLine, 5) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Zaisitu", gdbRDMst.Item("Zaisitu").ToString())
                            flexKiki.Item(wLine, 8) = strHoodName

                            strHoodName = gdbRDMst.Item("Comment").ToString()
                            flexKiki.Item(wLine, 1) = strHoodName

                            wLine = wLine + 1
                            flexKiki.Rows.Count = wLine + 1
                            On Error GoTo 0
                        End If
                    End While
                    gdbRDMst.Close()
                    '機器一覧にまったく書き込みがなかった場合
                    If wLine = 1 And Trim(CStr(flexKiki.Item(wLine, 2))) = "" Then
                        If wkZanSitu_Flag = 1 Then
                            MsgBox("該当の品番がありません。" & vbCrLf & _
                                   "条件を変更して下さい。" & vbCrLf & _
                                   "(ｶﾞﾗﾘの指定）", MsgBoxStyle.Exclamation, "フード品番変更")

                        Else
                            If wkZanSitu_Flag = 1 Then
                                MsgBox("該当の品番がありません。" & vbCrLf & _
                                       "条件を変更して下さい。" & vbCrLf & _
                                       "(防虫網の指定）", MsgBoxStyle.Exclamation, "フード品番変更")

                            Else
                                MsgBox("該当の品番がありません。" & vbCrLf & _
                                        "条件を変更して下さい。" & vbCrLf & _
                                        "(ﾌｧｲﾔﾀﾞﾝﾊﾟｰの指定）", MsgBoxStyle.Exclamation, "フード品番変更")
                            End If
                        End If

                        gdbRDMst.Close()
                        For wIndex = 0 To 2
                            If Trim(lblHinban(wIndex).Text) <> "" Then
                                cmdHontai(wIndex).Enabled = True
                            End If
                        Next
                        If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                            cmdHontai(1).Enabled = True
                        End If

                        lblHinban(1).Text = ""
                        leadHinban(1).Bitmap = 0
                        If lblDuct.Visible <> True Then
                            Call GetItiran_Rev()
                        End If
                        If chkKikiListPesHood.Visible = True Then
                            cmdSelect_1.Enabled = True
                        Else
                            cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                        End If
                        Exit Sub
                    End If

                    For wIndex = 1 To wLine - 1
                        ' For each written row, SetHinmeiTanka is called with the number in column
                        ' HinbanListIndex.HinbanPN. The name and price it leaves in strBikou and
                        ' intTanka go to columns 3 and 6.
                        Call SetHinmeiTanka(flexKiki.Item(wIndex, HinbanListIndex.HinbanPN), intTanka, strBikou)
                        flexKiki.Item(wIndex, 3) = strBikou
                        flexKiki.Item(wIndex, 6) = Format(intTanka, "###,##0")
                    Next
                Else
                    'ｽﾘﾑ、引き違い、引き切りの時はｶﾞﾗﾘ・網は関係なし
                    wkFD_Ins2 = 0

                    ' The reduced query filters only on duct, material and shape. Louver, mesh and
                    ' use never apply on this path.
                    gcmdMst.CommandText = "select * from tbl_Hood WHERE duct=" & L_intKaigi
                    If wkZaisitu <> -1 Then
                        gcmdMst.CommandText = gcmdMst.CommandText & " AND Zaisitu=" & wkZaisitu
                    End If
                    If wkHasSw <> -1 Then
                        ' Shape codes are remapped for this query: 0 becomes Keijyou=1 and any
                        ' other chosen code becomes Keijyou=4. wkHasSw itself is overwritten.
                        If wkHasSw = 0 Then
                            wkHasSw = 1
                        Else
                            wkHasSw = 4
                        End If

                        gcmdMst.CommandText = gcmdMst.CommandText & " AND Keijyou=" & wkHasSw
                    Else
                    End If

                    wFuzoku_FD2 = 0
                    KetteiFD2 = 0

                    '機種制限
                    If wBlankPNNum > 0 Then
                        ' Kind restriction is built the same way as at 554.
                        For wIndex = 0 To wBlankPNNum - 1
                            If KikiFlgSet(wIndex) <> 0 Then
                                If wIndex = 0 Then
                                    gcmdMst.CommandText = gcmdMst.CommandText & _
                                    " AND (  KikiFlg_N=" & KikiFlgSet(wIndex)
                                Else
                                    gcmdMst.CommandText = gcmdMst.CommandText & _
                                    " OR  KikiFlg_N=" & KikiFlgSet(wIndex)
                                End If
                            End If
                        Next
                        gcmdMst.CommandText = gcmdMst.CommandText & " )"
                    End If

                    gcmdMst.CommandText = gcmdMst.CommandText & " ORDER BY Hinban_H"
                    gdbRDMst = gcmdMst.ExecuteReader
                    'フード抽出
                    If gdbRDMst.HasRows() = False Then
                        MsgBox("該当の品番がありません。" & vbCrLf & _
                               "条件を変更して下さい。", MsgBoxStyle.Exclamation, "フード品番変更")


                        gdbRDMst.Close()
                        For wIndex = 0 To 2
                            If Trim(lblHinban(wIndex).Text) <> "" Then
                                cmdHontai(wIndex).Enabled = True
                            End If
                        Next
                        If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                            cmdHontai(1).Enabled = True
                        End If
                        If chkKikiListPesHood.Visible = True Then
                            cmdSelect_1.Enabled = True
                        Else
                            cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                        End If
                        Exit Sub
                    End If

                    ' Same Fuzoku_FD and VB acceptance rules as the full path, without the
                    ' cmdDuctCalc check.
                    While gdbRDMst.Read
                        On Error Resume Next
                        ' ●必要なフード品番
                        wFuzoku_FD2 = 0

                        '基板無しの時
                        If wkFD = 0 Then
                            If IsDBNull(gdbRDMst.Item("Fuzoku_FD")) Then
                                wFuzoku_FD2 = 1
                                KetteiFD2 = 0
                            ElseIf gdbRDMst.Item("Fuzoku_FD") = 0 Then
                                wFuzoku_FD2 = 1
                                KetteiFD2 = 0
                            End If
                        Else
                            '基板付きの時
                            If IsDBNull(gdbRDMst.Item("Fuzoku_FD")) = False Then
                                '------------------------------
                                ' 粉体室用フード
                                '------------------------------
                                If gdbRDMst.Item("Fuzoku_FD") >= 1 Then

                                    wFuzoku_FD2 = 1
                                    KetteiFD2 = gdbRDMst.Item("Fuzoku_FD")
                                End If
                            End If
                        End If

                        '-------------------------------
                        ' FYVB
                        '-------------------------------

                        wkVB2 = CIntSafty(gdbRDMst.Item("VB").ToString())

                        Select Case cboFYVB.SelectedIndex

                            Case 0 '可
                                If wkVB2 <> 0 And wkVB2 <> 3 Then
                                    wFuzoku_FD2 = 0
                                    wkFD_Ins2 = 1
                                End If

                            Case 1 '不可
                                If wkVB2 <> 1 And wkVB2 <> 3 Then
                                    wFuzoku_FD2 = 0
                                    wkFD_Ins2 = 1
                                End If

                            Case 2 'その他
                                If frmMain.mintOtherFD_Disp = 1 Then
                                    If wkVB2 <> 2 And wkVB2 <> 3 Then
                                        wFuzoku_FD2 = 0
                                        wkFD_Ins2 = 1
                                    End If
                                Else
                                End If
                        End Select


                        If wFuzoku_FD2 = 1 Then
                            flexKiki.SetData(wLine, 2, gdbRDMst.Item("Hinban_H").ToString())
                            strHoodName = SetCodeFiguretoName("Hood_Fuzoku_FD", CStr(KetteiFD2))
                            flexKiki.Item(wLine, 4) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Youto", gdbRDMst.Item("Youto").ToString())
                            flexKiki.Item(wLine, 10) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Keijyou", gdbRDMst.Item("Keijyou").ToString())
                            flexKiki.Item(wLine, 9) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Fuzoku_Musiami", gdbRDMst.Item("Fuzoku_Musiami").ToString())
                            flexKiki.Item(wLine, 5) = strHoodName
                            strHoodName = SetCodeFiguretoName("Hood_Zaisitu", gdbRDMst.Item("Zaisitu").ToString())
                            flexKiki.Item(wLine, 8) = strHoodName
                            strHoodName = gdbRDMst.Item("Comment").ToString()

                            flexKiki.Item(wLine, 1) = strHoodName
                            wLine = wLine + 1
                            flexKiki.Rows.Count = wLine + 1
                            On Error GoTo 0
                        End If
                    End While
                    gdbRDMst.Close()
                    '機器一覧にまったく書き込みがなかった場合
                    If wLine = 1 And Trim(CStr(flexKiki.Item(wLine, 2))) = "" Then
                        ' The message names the part number as the cause when the VB filter
                        ' dropped any row, and the fire damper otherwise.
                        If wkFD_Ins2 = 1 Then
                            MsgBox("該当の品番がありません。" & vbCrLf & _
                                   "条件を変更して下さい。" & vbCrLf & _
                                   "(品番の指定）", MsgBoxStyle.Exclamation, "フード品番変更")

                        Else
                            MsgBox("該当の品番がありません。" & vbCrLf & _
                                   "条件を変更して下さい。" & vbCrLf & _
                                   "(ﾌｧｲﾔﾀﾞﾝﾊﾟｰの指定）", MsgBoxStyle.Exclamation, "フード品番変更")

                        End If

                        gdbRDMst.Close()
                        For wIndex = 0 To 2
                            If Trim(lblHinban(wIndex).Text) <> "" Then
                                cmdHontai(wIndex).Enabled = True
                            End If
                        Next
                        If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                            cmdHontai(1).Enabled = True
                        End If
                        If chkKikiListPesHood.Visible = True Then
                            cmdSelect_1.Enabled = True
                        Else
                            cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                        End If
                        Exit Sub
                    End If

                    For wIndex = 1 To wLine - 1
                        ' Fills the name and price for each written row, as at 740.
                        Call SetHinmeiTanka(flexKiki.Item(wIndex, HinbanListIndex.HinbanPN), intTanka, strBikou)
                        flexKiki.Item(wIndex, 3) = strBikou
                        flexKiki.Item(wIndex, 6) = Format(intTanka, "###,##0")
                    Next
                End If

                '------------------------------------------
                ' スイッチ品番変更
                '    PURPOSE : フードのスイッチ品番を変更する
                '------------------------------------------
            Case Is = 2
                '機器一覧の初期化
                flexKiki.Rows.Count = 1
                ' The grid is reset to the header plus one spare row before the lookup, so every
                ' exit from this case leaves the list empty.
                wLine = 1
                flexKiki.Rows.Count = wLine + 1
                wkSwType = ""

                wHinban_H = Trim(lblHinbanPN.Text)      '本体品番をセット
                gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(wHinban_H, "'", "''") & "'"
                gdbRDMst = gcmdMst.ExecuteReader
                '本体情報が抽出できない場合
                If gdbRDMst.HasRows() = False Then
                    MsgBox("本体情報が読みこめません。", MsgBoxStyle.Exclamation, "スイッチ品番変更")

                    gdbRDMst.Close()
                    For wIndex = 0 To 2
                        If Trim(lblHinban(wIndex).Text) <> "" Then
                            cmdHontai(wIndex).Enabled = True
                        End If
                    Next
                    If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                        cmdHontai(1).Enabled = True
                    End If
                    cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                    Exit Sub
                End If
                'SWType取得
                While gdbRDMst.Read()

                    ' Only the first row's SWType is used; the loop exits after one read.
                    wkSwType = gdbRDMst.Item("SWType").ToString()
                    Exit While

                End While
                gdbRDMst.Close()
                ' A blank SWType, including one from a NULL column, means the unit takes no
                ' switch. The switch label is cleared, which leaves button 2 disabled by the
                ' restore loop.
                If wkSwType = "" Then
                    ' スイッチがついていない
                    MsgBox("スイッチがつきません。", MsgBoxStyle.Exclamation, "スイッチ品番変更")

                    lblHinban(2).Text = ""
                    For wIndex = 0 To 2
                        If Trim(lblHinban(wIndex).Text) <> "" Then
                            cmdHontai(wIndex).Enabled = True
                        End If
                    Next
                    If Trim(CStr(lblHinban(1).Tag)) <> "" Then
                        cmdHontai(1).Enabled = True
                    End If
                    cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                    Exit Sub
                End If

                gcmdMst.CommandText = "select * from MstHinS3L WHERE SWType='" & Replace(wkSwType, "'", "''") & "' ORDER BY SWHinban"

                gdbRDMst = gcmdMst.ExecuteReader
                ' When no switch is registered, wLine stays 1. The pruning and row selection below
                ' are then skipped, and only DisplaySeisan runs.
                If gdbRDMst.HasRows() = False Then
                    '品番が登録されてない場合
                Else
                    While gdbRDMst.Read
                        'SW品番テーブルから品番を取ってきてセット
                        flexKiki.SetData(wLine, 2, gdbRDMst.Item("SWHinban").ToString())
                        Call SetHinmeiTanka(gdbRDMst.Item("SWHinban").ToString(), intTanka, strBikou)
                        flexKiki.Item(wLine, 3) = strBikou

                        flexKiki.Item(wLine, 6) = Format(intTanka, "###,##0")

                        wLine = wLine + 1
                        flexKiki.Rows.Count = wLine + 1
                    End While
                End If
                gdbRDMst.Close()

        End Select

        '機器一覧タイトル
        flexKiki.Cols(1).WidthDisplay = 0
        ' Columns 1, 4, 5 and 7 to 10 are hidden for every mode. Hood mode reopens most of them
        ' just below, while switch mode has no case and keeps only columns 0, 2 and 3 in view.
        For wIndex = 4 To 5
            flexKiki.Cols(wIndex).WidthDisplay = 0
        Next
        For wIndex = 7 To 10
            flexKiki.Cols(wIndex).WidthDisplay = 0
        Next
        flexKiki.Cols(0).WidthDisplay = mintColWidth_Kubun
        flexKiki.Cols(3).WidthDisplay = mintColWidth_HinName

        Select Case wkHDType
            Case 0
                flexKiki.Cols(7).WidthDisplay = mintColWidth_Color
                flexKiki.Item(0, 2) = "品番"
                flexKiki.Item(0, 7) = "色選択"
            Case 1
                ' Hood mode uses a fixed width for the category column and narrows the name column
                ' by 70 to make room for the hood attribute columns.
                flexKiki.Cols(0).WidthDisplay = 102
                flexKiki.Cols(3).WidthDisplay = mintColWidth_HinName - 70

                flexKiki.Cols(4).WidthDisplay = mintColWidth_Hinban_FD
                flexKiki.Cols(10).WidthDisplay = mintColWidth_Youto
                flexKiki.Cols(9).WidthDisplay = mintColWidth_Keijyou

                '備考
                flexKiki.Cols(1).WidthDisplay = mintColWidth_Bikou

                flexKiki.Cols(5).WidthDisplay = mintColWidth_Ami
                flexKiki.Cols(8).WidthDisplay = mintColWidth_Zaisitu

                flexKiki.Item(0, 2) = "品番"
                flexKiki.Item(0, 7) = "色"
        End Select

        '機器一覧にデータがある
        If wLine > 1 Then


            Dim strToday As String = ""
            Dim strWork As String = ""
            Dim wkSeizouKbn As String = ""
            Dim intMesc As Short = 0
            Dim wkGroupNo As Short
            Dim intKbnNo As Short

            strToday = Format(Now, "yyyy/MM/dd")

            ' The loop walks from the bottom up, so Rows.Remove never shifts a row that has not
            ' been visited yet. The first row visited is the trailing spare row.
            For wIndex = flexKiki.Rows.Count - 1 To 1 Step -1
                strHoodPN = CStr(flexKiki.Item(wIndex, 2))

                ' Main-unit and switch rows use chkKikiListPes or the plan group. Hood rows use
                ' chkKikiListPesHood instead.
                wkGroupNo = 0
                If chkKikiListPes.Checked = True Then
                    wkGroupNo = 1
                Else
                    wkGroupNo = L_W.PlanGroupNo
                End If
                If wkHDType = 1 Then
                    If chkKikiListPesHood.Checked = True Then
                        wkGroupNo = 1
                    Else
                        wkGroupNo = L_W.PlanGroupNo
                    End If
                End If

                ' A result of 1 removes the row. Any other result keeps it and tags it with a
                ' production category.
                intMesc = getMescNew(strHoodPN, wkGroupNo)
                If intMesc = 1 Then
                    flexKiki.Rows.Remove(wIndex)
                Else
                    intKbnNo = 0
                    ' getSeisanKbn returns the category label, with its number in intKbnNo. The
                    ' label goes to column 0 and the number to column 11; a blank label stores ""
                    ' and 0.
                    wkSeizouKbn = getSeisanKbn(strHoodPN, intKbnNo)
                    If wkSeizouKbn <> "" Then
                        flexKiki.Item(wIndex, 0) = wkSeizouKbn
                        flexKiki.Item(wIndex, 11) = intKbnNo
                    Else
                        flexKiki.Item(wIndex, 0) = ""
                        flexKiki.Item(wIndex, 11) = 0
                    End If
                End If
            Next

            '対象になる品番が一つもない場合
            If flexKiki.Rows.Count = 1 Or (flexKiki.Rows.Count = 2 And flexKiki.Item(1, 2) = "") Then
                wWinTitle = ""
                Select Case wkHDType
                    Case 0
                        wWinTitle = "本体品番変更"
                    Case 1
                        wWinTitle = "フード品番変更"
                    Case 2
                        wWinTitle = "スイッチ品番変更"
                End Select
                MsgBox("該当の品番がありません。", MsgBoxStyle.Exclamation, wWinTitle)
                If wkHDType = 1 And chkKikiListPesHood.Visible = True Then
                    cmdSelect_1.Enabled = True
                Else
                    cmdSelect_0_Click(cmdSelect_1, New System.EventArgs())
                End If
                Exit Sub
            End If

        End If

        If wLine > 1 Then
            ' Drops the trailing spare row kept by the fill loops, leaving only data rows below
            ' the header.
            flexKiki.Rows.Count = flexKiki.Rows.Count - 1
            ' Selects the full width of row 1. flexKiki_ClickEvent is then called directly, so the
            ' first candidate is handled as if the user had clicked it.
            flexKiki.Row = 1
            flexKiki.RowSel = 1
            flexKiki.Col = 0
            flexKiki.ColSel = flexKiki.Cols.Count - 1
            flexKiki.Focus()
            flexKiki_ClickEvent(flexKiki, New System.EventArgs())
        End If

        ' Runs on every path that reaches the end, including the empty switch list.
        DisplaySeisan()

    End Sub

End Class
