' Drives the equipment-type combo on the part-number form and the duct-calculation button that
' depends on it. Each combo index reads the parallel lists lstKikiFlg_N, lstKikiType and
' lstHoodCtrl to get the flag, type and hood-control value of the chosen item. GotFocus snapshots
' the hood-control and in/out state of the current item. SelectedIndexChanged compares the new
' item against that snapshot to decide whether the FD and VB defaults must be reset, then stores
' the new state in the same fields. The duct button checks the selected type against mintKikiFlg,
' looks up master tables through the shared gcmdMst command and opens one of three duct dialogs.
Option Strict Off
Option Explicit On

Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "
#End Region

#Region "Delegate - 表示品番"
#End Region

#Region "Delegate - 基本機能"
#End Region

#Region "Delegate - 吹出口、ｲﾝﾚｯﾄ、ﾗｲﾆﾝｸﾞ、乾燥ｸﾘｰﾝ品番表示関連"
#End Region    'Delegate - 吹出口、ｲﾝﾚｯﾄ、ﾗｲﾆﾝｸﾞ、乾燥ｸﾘｰﾝ品番表示関連

#Region "Delegate - メンバー追加（2005/6/30）"
#End Region
#Region "List_vagex"
#End Region


#Region "他フォーム入りかえ取得データ"
#End Region           '他フォーム入りかえ取得データ

#Region "フードコントロール"
#End Region 'フードコントロール

#Region "Kitchen vent 品番"
#End Region

#Region "Metal Hood 品番追加"
#End Region
#Region "海塩対策品コントロール"
#End Region    '海塩対策品コントロール

#Region "品番フォームセットメンバー変数"
    '品番フォームセットメンバー変数

    'ダクト関連

#Region "品番コンボリスト"
#End Region
#Region "海塩対策品コントロール"
#End Region    '海塩対策品コントロール

#Region "指定区画リスト変更"
#End Region  '指定区画リスト変更

#Region "機器種類選択"
    '機器種類が変わった時の処理
    Private Sub cboKikiSyu_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKikiSyu.GotFocus
        ' GotFocus runs before the user changes the selection, so these fields hold the state of
        ' the item being left; SelectedIndexChanged compares against mintHoodCtrl and
        ' mintNowInoutFlg.
        mstrKikiSyu = cboKikiSyu.Text

        If cboKikiSyu.SelectedIndex <> -1 Then
            ' The lists are parallel to the combo items, so the same index picks the matching
            ' hood-control and flag values.
            mintHoodCtrl = CIntSafty(lstHoodCtrl.Items(Me.cboKikiSyu.SelectedIndex))
            mintNowHoodCtrl = mintHoodCtrl
            mintNowKikiFlg_N = lstKikiFlg_N.Items(Me.cboKikiSyu.SelectedIndex)
            mintNowInoutFlg = basKikiFlg_N.GetInOut(mintNowKikiFlg_N)
            ' In/out value 2 is folded into 0, the same mapping SelectedIndexChanged applies, so
            ' the two values compare equal for the same item.
            If mintNowInoutFlg = 2 Then mintNowInoutFlg = 0
            '高静圧ODの場合吹出口に変更(2009/4/6)
            If mintNowHoodCtrl <> 1 Then
                If mintNowInoutFlg = 3 Then
                    mintNowInoutFlg = 1
                End If
            End If
        End If
    End Sub

    'UPGRADE_WARNING: イベント cboKikiSyu.SelectedIndexChanged は Form の初期化中にも発生します。 をクリックしてください
    '温度設定、乾球温度にデータを読み込む
    Private Sub cboKikiSyu_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKikiSyu.SelectedIndexChanged
        Dim intKikiFlg As Short
        Dim strShapeNo As String
        Dim intKikiFlg_N As Integer
        Dim intKikiType As Short
        Dim intHood As Short
        Dim intInout As Short
        Dim intNotchFlg As Short

        'フードコントロール(2005/7/5)
        Dim intHoodCtrl_N As Short
        ' Tag is only "START" once form set-up has finished, so index changes raised while the
        ' combo is filled during initialisation do nothing.
        If Me.Tag <> "START" Then Exit Sub
        '初期化
        intKikiFlg_N = 0
        intKikiType = 0
        intHoodCtrl_N = 0
        intInout = 0

        '機器判別ﾌﾗｸﾞ、機器種類
        intKikiFlg_N = CLngSafty(lstKikiFlg_N.Items(Me.cboKikiSyu.SelectedIndex))
        intKikiType = CIntSafty(lstKikiType.Items(Me.cboKikiSyu.SelectedIndex))
        'フードコントロール(2005/7/5)
        intHoodCtrl_N = CIntSafty(lstHoodCtrl.Items(Me.cboKikiSyu.SelectedIndex))

        intInout = basKikiFlg_N.GetInOut(intKikiFlg_N)
        If intInout = 2 Then intInout = 0

        '海塩対策品コントロールの表示
        If basKikiFlg_N.IsQhi_Ten(intKikiFlg_N) = 1 Then
            cmdQhiBu.Visible = True
        Else
            cmdQhiBu.Visible = False
        End If
        '形状　その他　追加（07/21/2005)
        If basKikiFlg_N.IsSonota(intKikiFlg_N) = 1 Then
            Me.cboShape.Text = "(未指定)"
        End If
        ' intNotchFlg decides the duct button: 0 hides it, 1 shows it, and 2 (type 4) shows it
        ' only in eco mode with a customer setting other than 1. Type 13 gets 1 only when
        ' IsKityou_Ten returns 1; types 1, 23, 9, 91 and unlisted types keep 0.
        intNotchFlg = 0     'ノッチ数
        Select Case intKikiType
            Case 1, 23
                intKikiFlg = 1
            Case 4
                intNotchFlg = 2
            Case 5, 51
                intNotchFlg = 1
            Case 6, 62, 63
                intNotchFlg = 1
            Case 8, 81
                intNotchFlg = 1
            Case 9, 91
            Case 10
                intNotchFlg = 1
            Case 13
                If basKikiFlg_N.IsKityou_Ten(intKikiFlg_N) = 1 Then intNotchFlg = 1
            Case 41
                intNotchFlg = 1
        End Select

        '品番入力ﾓｰﾄﾞの場合ダクト機能をOFFにする(2005/09/06)
        If gintHinbanSw = 1 Then
            ' In part-number input mode (gintHinbanSw = 1) the duct calculation button is hidden
            ' whatever the type.
            intNotchFlg = 0
        End If

        ' Showing the button does not make lblDuct visible; the label is only ever hidden here.
        If intNotchFlg = 0 Then
            cmdDuctCalc.Visible = False
            lblDuct.Visible = False
        Else
            If intNotchFlg = 2 Then
                '///////FVBの陰圧機器はチェックしない
                If gIni.intEcoMode = 1 Then
                    If gIni.intCustomer = 1 Then
                        cmdDuctCalc.Visible = False
                        lblDuct.Visible = False
                    Else
                        cmdDuctCalc.Visible = True
                    End If
                Else
                    cmdDuctCalc.Visible = False
                    lblDuct.Visible = False
                End If
            Else
                cmdDuctCalc.Visible = True
            End If
        End If

        'ﾀﾞｸﾄ種類(2003/03/14追加)
        If basKikiFlg_N.IsSizen_Ten(intKikiFlg_N) = 1 Then
            cmdDuctSyu.Visible = True
        Else
            ' For types that are not IsSizen_Ten, lblHinbanL is cleared. In part-number input mode
            ' the duct-type button is still shown for the same types that get notch flag 1 above,
            ' except 41.
            lblHinbanL.Text = ""
            cmdDuctSyu.Visible = False  'ﾀﾞｸﾄ種類の表示
            If gintHinbanSw = 1 Then    '13/9/5
                Select Case intKikiType
                    Case 5, 51
                        cmdDuctSyu.Visible = True
                    Case 6, 62, 63
                        cmdDuctSyu.Visible = True
                    Case 8, 81
                        cmdDuctSyu.Visible = True
                    Case 10
                        cmdDuctSyu.Visible = True
                    Case 13
                        If basKikiFlg_N.IsKityou_Ten(intKikiFlg_N) = 1 Then cmdDuctSyu.Visible = True
                End Select
            End If
        End If

        strShapeNo = basSetData.GetKikiShapeNo(intKikiFlg_N)

        'ダクト延長ボタンの表示(2007/8/13)
        cmdDuctExten.Visible = False
        ' Shape "S3" always shows the extension button, "K3" and "K4" show it only in part-number
        ' input mode, and any other shape leaves it hidden.
        Select Case strShapeNo
            Case "S3"
                '両流型Ｆ2
                cmdDuctExten.Visible = True
            Case "K3", "K4"
                'Ｇ3-3 Ｇ3-4
                If gintHinbanSw = 1 Then '(2013/09/03)
                    cmdDuctExten.Visible = True
                End If
            Case Else

        End Select

        ' intHood is derived the same way as mintNowInoutFlg: a GetInOut result of 2 becomes 0,
        ' and 3 becomes 1 unless hood control is 1. For example, GetInOut 3 with hood control 0
        ' gives 1, so it compares equal to a previous item whose value was 1.
        intHood = 0                     '合計
        intHood = basKikiFlg_N.GetInOut(intKikiFlg_N)
        If intHood = 2 Then intHood = 0     '吹出口

        '高静圧ODの場合吹出口に変更(2009/4/6)
        If intHoodCtrl_N <> 1 Then
            If intHood = 3 Then
                intHood = 1
            End If
        End If

        'フードコントロールの有・無または内外が異なる場合(2005/7/5)
        If intHoodCtrl_N <> mintHoodCtrl Or intHood <> mintNowInoutFlg Then

            'FD設定
            If intHoodCtrl_N = 0 Then    '不要
                ' Reached only when the hood-control value or the folded in/out value differs from
                ' the stored state, so reselecting an equivalent item keeps the user's FD and VB
                ' choices. Hood control 1 takes FD and VB from mTarKikiBaseFlg. Hood control 0 or
                ' any other value reads mtargetKikiBaseInout at intHood, which then can never be
                ' 3.
                If basKikiBaseSet.mtargetKikiBaseInout(intHood).FD = 0 Then
                    Me.optFD_0.Checked = True
                Else
                    Me.optFD_1.Checked = True
                End If
            ElseIf intHoodCtrl_N = 1 Then   '本体に連動する場合
                If basKikiBaseSet.mTarKikiBaseFlg.QhiFD = 0 Then
                    Me.optFD_0.Checked = True
                Else
                    Me.optFD_1.Checked = True
                End If
            Else                            '連動方式を採用する場合
                If basKikiBaseSet.mtargetKikiBaseInout(intHood).FD = 0 Then
                    Me.optFD_0.Checked = True
                Else
                    Me.optFD_1.Checked = True
                End If
            End If

            'VB設定
            If intHoodCtrl_N = 0 Then    '不要
                ' Only VB values 0 to 2 are mapped, each to the same combo index; any other value
                ' leaves cboFYVB as it was.
                Select Case basKikiBaseSet.mtargetKikiBaseInout(intHood).VB
                    Case 0
                        Me.cboFYVB.SelectedIndex = 0
                    Case 1
                        Me.cboFYVB.SelectedIndex = 1
                    Case 2
                        Me.cboFYVB.SelectedIndex = 2
                End Select
            ElseIf intHoodCtrl_N = 1 Then   '本体に連動する場合
                Select Case basKikiBaseSet.mTarKikiBaseFlg.QhiVB
                    Case 0
                        Me.cboFYVB.SelectedIndex = 0
                    Case 1
                        Me.cboFYVB.SelectedIndex = 1
                    Case 2
                        Me.cboFYVB.SelectedIndex = 2
                End Select
            Else                            '連動方式を採用する場合
                Select Case basKikiBaseSet.mtargetKikiBaseInout(intHood).VB
                    Case 0
                        Me.cboFYVB.SelectedIndex = 0
                    Case 1
                        Me.cboFYVB.SelectedIndex = 1
                    Case 2
                        Me.cboFYVB.SelectedIndex = 2
                End Select
            End If

            'フードコントロール選択肢をリストアップ
            Call SetHoodComboList(intHoodCtrl_N)

        End If

        'フードコントロール(2005/7/5)
        mintNowHoodCtrl = lstHoodCtrl.Items(Me.cboKikiSyu.SelectedIndex)
        ' The stored state is updated for the next change, but mintHoodCtrl is not. Until the
        ' combo gets focus again, the hood-control comparison is still made against the value
        ' captured in GotFocus.
        mintNowKikiFlg_N = lstKikiFlg_N.Items(Me.cboKikiSyu.SelectedIndex)
        mintNowInoutFlg = basKikiFlg_N.GetInOut(mintNowKikiFlg_N)
        If mintNowInoutFlg = 2 Then mintNowInoutFlg = 0
        '高静圧ODの場合吹出口に変更(2009/4/6)
        If mintNowHoodCtrl <> 1 And mintNowInoutFlg = 3 Then
            mintNowInoutFlg = 1
        End If

    End Sub

    '2003/05/07追加***STR***（機器種類がはなれた場合）
    Private Sub cboKikiSyu_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKikiSyu.Leave
        Dim intKikiFlg_N As Integer '機器判別ﾌﾗｸﾞ
        Dim intKikiType As Short   '機器種類判別

        ' With nothing selected there is no list index to read, so nothing is updated.
        If cboKikiSyu.SelectedIndex = -1 Then Exit Sub

        ' For the "常時" class, moving away from the type held in mstrKikiType selects the last
        ' room-type item; an empty mstrKikiType skips this.
        If mstrType = "常時" Then  '分類が常時なら
            '機器種類が変更されたら非表示にする
            If mstrKikiType <> "" And mstrKikiType <> cboKikiSyu.Text Then cboRoomType.SelectedIndex = cboRoomType.Items.Count - 1
        End If

        '機器ﾀｲﾌﾟ,区画,判別ﾌﾗｸﾞかｾｯﾄされているとき情報を表示する
        intKikiFlg_N = CLngSafty(lstKikiFlg_N.Items(Me.cboKikiSyu.SelectedIndex))

        intKikiType = CIntSafty(lstKikiType.Items(Me.cboKikiSyu.SelectedIndex))


        ' Type 5 and IsKityou_Ten items leave cmdLouver as it is. Only IsSizen_Ten items show it,
        ' and only when lblLVMainPN holds non-blank text; every other item hides it.
        If intKikiType = 5 Then        'メタルフード

        'インレット,ラレットの品番求められると
        ElseIf basKikiFlg_N.IsKityou_Ten(intKikiFlg_N) = 1 Then

        ElseIf basKikiFlg_N.IsSizen_Ten(intKikiFlg_N) = 1 Then
            If Trim(lblLVMainPN.Text) <> "" Then
                cmdLouver.Visible = True
            Else
                cmdLouver.Visible = False
            End If
        Else
            cmdLouver.Visible = False
        End If


        '海塩対策品コントロールの表示
        If basKikiFlg_N.IsQhi_Ten(intKikiFlg_N) = 1 Then
            ' Repeats the check made in SelectedIndexChanged, so the sea-salt button matches the
            ' selection when focus leaves the combo.
            cmdQhiBu.Visible = True
        Else
            cmdQhiBu.Visible = False
        End If


    End Sub
#End Region

#Region "区画選択"
#End Region

#Region "Form関連"
#End Region
#Region "品番コンボ変更"
#End Region      '品番コンボ変更

#Region "Delegate - 他フォームデータ反映"
#End Region

#Region "適用"
    '適用ボタンクリック
    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        '入力した値の妥当性チェックを行う
        If ApplyData() = False Then Exit Sub
        ' When ApplyData returns False the form stays open so the input can be corrected; it
        ' closes only after the data is accepted.
        Me.Close()

    End Sub
#End Region

#Region "キャンセル"
    ''' <summary>
    ''' Cancel closes the form without calling ApplyData.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub
#End Region

#Region "カーテン選択ボタン"
#End Region 'カーテン選択ボタン

#Region "延長ボタン"
#End Region 'ルーバー品番ボタン
    ''' <summary>
    ''' Works out the duct mode (1 single PQ duct, 2 pipe duct, 3 multi-grille PQ duct), checks the
    ''' master data that mode needs and opens the matching dialog. Any failed check shows a message
    ''' and returns before a dialog opens.
    ''' </summary>
    Private Sub cmdDuctCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDuctCalc.Click
        Dim strFDHinban As String       'FD品番
        Dim strHinban As String         '本体品番
        Dim strMainPN As String         '本体ベースPN
        Dim intKikiFlg As Short         '現在機器種類(2005/07/05)
        Dim intKikiType As Short        '機器種類
        Dim intDruct As Short           'ダクト有無
        Dim strPQPN As String
        Dim intGrilleCnt As Short
        Dim intNotchCnt As Short
        Dim intNotchTypeCnt As Short
        Dim flag As HinbanTextMatrixIndex

        strHinban = Trim(lblHinban(0).Text)
        strFDHinban = Trim(lblHinban(1).Text)
        strMainPN = Trim(lblHinbanPN.Text)

        intKikiFlg = 0

        If cboKikiSyu.SelectedIndex = -1 Then
            intKikiFlg = 0
        Else
            ' The value read here is the type code from lstKikiType, not the flag list, and 0 when
            ' nothing is selected.
            intKikiFlg = CIntSafty(lstKikiType.Items(Me.cboKikiSyu.SelectedIndex))
        End If

        '選択変更された場合(2005/11/14)
        If intKikiFlg <> mintKikiFlg Then

            ' A mismatch between the selected type and mintKikiFlg stops the calculation before
            ' any master lookup.
            MsgBox("設定した機器種類の品番が決定されていません。", MsgBoxStyle.Exclamation, "ダクト計算")
            Exit Sub
        End If

        intKikiType = mintKikiFlg
        'ダクト計算
        intDruct = 0
        ' Type 4 gives 2 (pipe duct); types 5, 51, 6, 62, 63, 8, 81, 10, 13 and 41 give 1. Types
        ' 1, 9 and 91 give 0, and any other type also gives 0 with intKikiType set to -1. Unlike
        ' the visibility check, type 13 gets 1 here without the IsKityou_Ten test.
        Select Case intKikiType
            Case 1
            Case 4
                intDruct = 2
            Case 5, 51
                intDruct = 1
            Case 6, 62, 63
                intDruct = 1
            Case 8, 81
                intDruct = 1
            Case 9, 91
            Case 10
                intDruct = 1
            Case 13
                intDruct = 1
            Case 41
                intDruct = 1
            Case Else
                intKikiType = -1
        End Select

        If intDruct = 0 Then
            MsgBox("この機器はﾀﾞｸﾄ計算ができません。", MsgBoxStyle.Exclamation)
            ' lblDuct and cmdDuctDel are hidden together, and only when the label was showing.
            If lblDuct.Visible Then
                lblDuct.Visible = False
                cmdDuctDel.Visible = False
            End If
            Exit Sub
        End If

        strPQPN = strMainPN
        ' The PQ lookup uses the GetMainPN_D result, while the tbl_Hontai lookups below use
        ' GetMainPN.
        strPQPN = GetMainPN_D(strMainPN)

        'ﾀﾞｸﾄが計算可能な機種 2004/09/02
        If intDruct = 1 Then
            '-----HontaiでRA SIZE P探し
            intGrilleCnt = 0

            ' gcmdMst is shared, so its text and parameters are set afresh and cleared afterwards,
            ' and each reader is closed before the next query reuses the command.
            gcmdMst.CommandText = "select * from tbl_Hontai WHERE MainPN=? Order by MainPN"
            gcmdMst.Parameters.Clear()
            gcmdMst.Parameters.AddWithValue("MainPN", GetMainPN(strMainPN))
            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
                intDruct = 0
            Else

                ' Only the first row is read. No row sets the mode to 0, though the PQ check below
                ' still runs.
                While gdbRDMst.Read
                    intGrilleCnt = gdbRDMst("grille")
                    intNotchCnt = gdbRDMst("notch")
                    intNotchTypeCnt = gdbRDMst("notchtype")
                    Exit While
                End While
            End If
            gdbRDMst.Close()
            gcmdMst.Parameters.Clear()

            '2014/03/06
            mintRASizeP = 0

            'グリルありの場合RA SIZE P を探す
            If intGrilleCnt > 0 Then
                ' A grille count above zero switches to multi mode 3, and the same row is read
                ' again for its RA values.
                intDruct = 3
                gcmdMst.CommandText = "select * from tbl_Hontai WHERE MainPN=? Order by MAinPN"
                gcmdMst.Parameters.Clear()
                gcmdMst.Parameters.AddWithValue("MainPN", GetMainPN(strMainPN))
                gdbRDMst = gcmdMst.ExecuteReader
                If gdbRDMst.HasRows = False Then

                Else

                    While gdbRDMst.Read
                        '最大個数
                        If Not IsDBNull(gdbRDMst.Item("RA_Max")) Then intGrilleCnt = gdbRDMst("RA_Max")
                        'RA1
                        If Not IsDBNull(gdbRDMst.Item("RA1_SizeP")) Then mintRASizeP = gdbRDMst("RA1_SizeP")
                        'RA1がない場合(2014 / 03 / 06)
                        If mintRASizeP = 0 Then
                            ' When RA1_SizeP is null or zero, the SA columns are used instead. For
                            ' example, grille 2, RA_Max 4, RA1_SizeP 0, SA_Max 3 and SA1_SizeP 150
                            ' end with intGrilleCnt 3 and mintRASizeP 150. A null column leaves
                            ' the earlier value, so a null RA_Max keeps the count from the grille
                            ' column.
                            If Not IsDBNull(gdbRDMst.Item("SA_Max")) Then intGrilleCnt = gdbRDMst("SA_Max")
                            If Not IsDBNull(gdbRDMst.Item("SA1_SizeP")) Then mintRASizeP = gdbRDMst("SA1_SizeP")
                        End If
                        Exit While
                    End While
                End If
                gdbRDMst.Close()
                gcmdMst.Parameters.Clear()
            End If
            '----PN
        End If

        ' Pipe duct mode skips the PQ table check; modes 1 and 3 need at least one tbl_fan_pq row
        ' for strPQPN.
        If intDruct = 2 Then   'ダクト計算不要(2013/12/02)

        Else
            '品番マスタにPQデータがあるか
            gcmdMst.CommandText = "select * from tbl_fan_pq WHERE PN=? Order by PN"
            gcmdMst.Parameters.Clear()
            gcmdMst.Parameters.AddWithValue("PN", strPQPN)
            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
                intDruct = 0
            Else

            End If
            gdbRDMst.Close()
            gcmdMst.Parameters.Clear()
        End If
        If intDruct = 0 Then
            ' This message covers both a missing tbl_Hontai row and missing PQ rows.
            MsgBox("この機器は予想PQﾃﾞｰﾀが不足の為、ﾀﾞｸﾄ計算ができません。", MsgBoxStyle.Exclamation)
            If lblDuct.Visible Then
                lblDuct.Visible = False
                cmdDuctDel.Visible = False
            End If
            Exit Sub
        Else
            '2013/07/08
            mintPQDuctMode = intDruct
            ' The mode and grille count are kept in form fields only after every check has passed.
            mintGrilleCnt = intGrilleCnt
        End If


        '単品ダクト
        If intDruct = 1 Then

            frmHinPQDuct.mstrKikiType = cboKikiSyu.Text
            frmHinPQDuct.mstrHinban = strHinban
            frmHinPQDuct.mstrFDHinban = strFDHinban
            frmHinPQDuct.mintKikiType = intKikiType
            frmHinPQDuct.mintKikiFlg_N = GetKikiFlg_N(strHinban)
            ' Each dialog gets the type text, both part numbers, the type code and the flag
            ' derived from the part number, and is shown modally and disposed afterwards.
            frmHinPQDuct.ShowDialog()
            frmHinPQDuct.Dispose()

            'PIPEダクトの場合(2013/05/22)
        ElseIf intDruct = 2 Then

            With flexHinban
                Dim namen As String

                flag = basFanPlanning.HinbanTextMatrixIndex.gcintHinbanIdx_NotchNo


                ' When the grid has more than one row and the notch column of the current row
                ' parses to a value above zero, columns 20 and 0 of that row are copied into the
                ' notch labels before the pipe dialog opens.
                If flexHinban.Rows.Count > 1 Then
                    Dim namenNotch As Short
                    namen = CStr(.Item(.Row, flag))
                    namenNotch = CIntSafty(namen)
                    .Item(.Row, flag) = namen

                    If namenNotch > 0 Then
                        Me.lblDuctSelectNotch.Text = .Item(.Row, 20)
                        Me.lblDuctNotchType.Text = .Item(.Row, 0)
                    End If

                End If


            End With

            frmHinPipeDuct.mstrKikiType = cboKikiSyu.Text
            frmHinPipeDuct.mstrHinban = strHinban
            frmHinPipeDuct.mstrFDHinban = strFDHinban
            frmHinPipeDuct.mintKikiType = intKikiType
            frmHinPipeDuct.mintKikiFlg_N = GetKikiFlg_N(strHinban)
            frmHinPipeDuct.ShowDialog()
            frmHinPipeDuct.Dispose()

        ElseIf intDruct = 3 Then    'MultiPQ自動ダクト

            frmHinPQDuctMulti.mstrKikiType = cboKikiSyu.Text
            frmHinPQDuctMulti.mstrHinban = strHinban
            frmHinPQDuctMulti.mstrFDHinban = strFDHinban
            frmHinPQDuctMulti.mintKikiType = intKikiType
            frmHinPQDuctMulti.mintKikiFlg_N = GetKikiFlg_N(strHinban)
            frmHinPQDuctMulti.ShowDialog()
            frmHinPQDuctMulti.Dispose()

        End If

        ' Runs after whichever dialog has closed, copying the current label values into the
        ' part-number text boxes.
        Me.txtHinban_0.Text = Me.lblHinbanPN.Text
        Me.txtHinban_1.Text = lblHinban(1).Text

    End Sub
#End Region

#Region "延長"
#End Region

#Region "ルーバー品番"
#End Region
End Class
