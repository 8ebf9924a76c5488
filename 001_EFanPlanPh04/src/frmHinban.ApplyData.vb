' Checks the product numbers chosen on this form and, once the checks pass, writes them into the
' current row of frmMain.flexSelect when gintHinbanSw is 0 or frmMain.flexOther when it is 1.
' ApplyData first reads the per-unit HDNum and SWNum counts from MstHinS0New. It then runs checks
' that can show a message and return False early, some of them opening the duct calculation
' through cmdDuctCalc_Click. For a flexSelect row without a duct, it clears matching tblDuctPipe
' or tblDuctPipeMulti rows, finds the effective airflow row in flexHinban and recalculates the
' totals before calNeed. Later blocks copy codes, prices, flags and counts into fixed grid
' columns, and later writes to a cell replace earlier ones.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Partial Friend Class frmHinban
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when a check fails, the user cancels, or the duct calculation screen is opened
    ''' instead. It returns True only after every grid write has run.
    ''' </summary>
    Private Function ApplyData() As Boolean
        '----------------------------------------
        '   処理条件のチェック
        '----------------------------------------
        Dim i As Integer
        Dim mintDaisuNumpD As Short
        Dim mintDaisuRDOnD As Short
        Dim mshtDaisu As Short
        Dim mintDaisu As Short
        Dim mintGroup As Short
        Dim mstrMainPN_2 As String
        Dim strWorkHin2PN As String
        Dim mintKikiFlg0 As Integer
        Dim mintKikiFlg1 As Integer
        Dim mintKikiFlg2 As Integer
        Dim mshtTargetRow As Short
        Dim mshtEffectiveQIdx As Short
        Dim mintKikiSyu As Short
        Dim mshtLocation As Short
        Dim msngQOut As Single
        Dim msngQIn As Single
        Dim mstrNotch As String
        Dim mshtSw As Short
        Dim mshtRoomID As Short
        Dim mshtRoomIDSub As Short
        Dim mlngDBCount As Short
        Dim mshtTCol As Short
        Dim mshtQIn As Short

        ' The return value starts as False, so every Exit Function below reports failure. The two
        ' per-unit counts start at 0, so when no master row is found the power and body counts
        ' written later are 0.
        mintKikiFlg0 = 0
        ApplyData = False
        Dim mstrMainPN1 As String = Trim(lblHinban(0).Text)
        mintDaisuNumpD = 0
        mintDaisuRDOnD = 0
        mshtDaisu = 0

        ' An empty first product label skips the master lookup. The query itself is keyed on
        ' lblHinbanPN, not on lblHinban(0).
        If mstrMainPN1 = "" Then
        Else
            ' Single quotes are doubled so the product number stays inside the SQL string literal.
            gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(Trim(lblHinbanPN.Text), "'", "''") & "'"
            gdbRDMst = gcmdMst.ExecuteReader
            If gdbRDMst.HasRows = False Then
            Else
                ' Every matching row is read, so when several rows match, the last non-null HDNum
                ' and SWNum win.
                Do While gdbRDMst.Read
                    If Not IsDBNull(gdbRDMst("HDNum")) Then
                        mintDaisuRDOnD = CIntSafty(gdbRDMst("HDNum"))
                    End If
                    If Not IsDBNull(gdbRDMst("SWNum")) Then
                        mintDaisuNumpD = CIntSafty(gdbRDMst("SWNum"))
                    End If
                Loop
            End If
            ' The shared reader is closed before gcmdMst is executed again in the cold-region
            ' check.
            gdbRDMst.Close()
        End If
        mshtDaisu = CIntSafty(lblDaisu.Text)

        ' A nonzero HDNum means a hood product number in lblHinban(1) is required. Without it the
        ' user is warned and nothing is applied.
        If mintDaisuRDOnD <> 0 Then
            'フード品番が設定されているか
            If Trim(lblHinban(1).Text) = "" Then
                MsgBox("フード品番が設定されていません。", MsgBoxStyle.Exclamation, "フード品番変更")
                Exit Function
            End If
        End If

        ' The switch confirmation runs only for a plan group number above 1 when chkSw is
        ' unchecked and chkKikiListPes is both visible and checked.
        If basFanPlanning.L_W.PlanGroupNo > 1 Then
            '一品入力時はスルーする
            If chkSw.Checked = False Then
                If chkKikiListPes.Visible And chkKikiListPes.Checked Then
                    mintKikiFlg0 = GetKikiFlg_N(Trim(lblHinban(0).Text))
                    mintGroup = basFanPlanning.L_W.PlanGroupNo
                    mshtSw = 0
                    gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
                    ' Rows are ordered by Node and RecNo, and the loop stops after the first row.
                    ' So only the SW_ONOFF value of the lowest Node decides whether to ask.
                    gcmdMstHinAuto.CommandText = "select * from tblHinDisplayList_ND WHERE GroupNo=" & basFanPlanning.L_W.PlanGroupNo & " AND KikiFlg_N='" & mintKikiFlg0 & "' Order by Node,RecNo"
                    gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
                    Do While gdbRDMstHinAuto.Read
                        mshtSw = CIntSafty(gdbRDMstHinAuto("SW_ONOFF").ToString())
                        Exit Do
                    Loop
                    gdbRDMstHinAuto.Close()
                    ' DefaultButton2 makes No the default answer. Choosing No moves focus to chkSw
                    ' and returns False before any grid is touched.
                    If mshtSw = 1 Then
                        '「スイッチなし」のチェックがはずれています。
                        '  このまま「適用」処理を続行しますか？
                        If MsgBox("「スイッチなし」のチェックがはずれています。" & vbCrLf & "　このまま「適用」処理を続行しますか？", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "「スイッチなし」確認") = MsgBoxResult.No Then
                            chkSw.Focus()
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If


        ' A visible lblDuct means duct data is attached to this selection. If the duct calculation
        ' button is hidden, that duct display is dropped and the row is treated as duct-less.
        If lblDuct.Visible Then
            If cmdDuctCalc.Visible = False Then
                lblDuct.Visible = False
                cmdDuctDel.Visible = False
            Else
                ' The product numbers are compared with the ones the duct result was built from.
                ' Accepting the recalculation opens the duct screen and returns False, leaving
                ' both grids unchanged.
                If Trim(txtHinban(0).Text) <> Trim(lblHinbanPN.Text) Or Trim(txtHinban(1).Text) <> Trim(lblHinban(1).Text) Then
                    If MsgBox("品番が変更されています。" & vbCrLf & "ダクト計算を行いますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                        cmdDuctCalc_Click(cmdDuctCalc, New System.EventArgs())
                        Exit Function
                    End If
                    'ζ値手入力対応品の場合、強制的にダクト計算画面に移動する
                    mintKikiFlg1 = GetKikiFlg_N(Trim(lblHinban(1).Text))
                    ' A hood whose KikiFlg_N equals 143400 cannot be applied without a duct
                    ' calculation. The code always switches to the duct screen and returns False.
                    If mintKikiFlg1 = 143400 Then
                        MsgBox("ζ 値手入力対応のフードが設定されています。" & vbCrLf & "ダクト計算が必要です。" & vbCrLf & "　　ダクト計算画面に移動します。", MsgBoxStyle.Information, My.Application.Info.Title)
                        cmdDuctCalc_Click(cmdDuctCalc, New System.EventArgs())
                        Exit Function
                    End If
                    ' Declining the recalculation drops the duct display, so the later blocks
                    ' write the row without a duct (column 42 becomes 0 or another non-duct
                    ' value).
                    If lblDuct.Visible Then
                        lblDuct.Visible = False
                        cmdDuctDel.Visible = False
                    End If
                Else
                End If
            End If
        Else
            'ζ値手入力対応品の場合、強制的にダクト計算画面に移動する
            If gintHinbanSw = 0 Then
                mintKikiFlg2 = GetKikiFlg_N(Trim(lblHinban(1).Text))
                If mintKikiFlg2 = 143400 Then
                    MsgBox("ζ 値手入力対応のフードが設定されています。" & vbCrLf & "ダクト計算が必要です。" & vbCrLf & "　　ダクト計算画面に移動します。", MsgBoxStyle.Information, My.Application.Info.Title)
                    cmdDuctCalc_Click(cmdDuctCalc, New System.EventArgs())
                    Exit Function
                End If
            End If
        End If

        ' The main product's KikiFlg_N is read again here because the pipe, ten and Qhi checks
        ' below depend on it.
        mintKikiFlg0 = GetKikiFlg_N(Trim(lblHinban(0).Text))
        If gintHinbanSw = 0 Then
            ' Row 0 is never written; the writes go to row 3 instead.
            If frmMain.flexSelect.Row = 0 Then frmMain.flexSelect.Row = 3
            If lblDuct.Visible = True Then
                frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 1
                frmMain.flexSelect(frmMain.flexSelect.Row, 21) = "　○"
            Else
                frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 0
                frmMain.flexSelect(frmMain.flexSelect.Row, 21) = ""
                ' Without a duct, stored duct pipes for this RoomID and RoomIDSub are removed when
                ' they belong to the same main product.
                mshtTargetRow = 0
                mshtRoomID = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                mshtRoomIDSub = CIntSafty(frmMain.flexSelect(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))

                gcmd.CommandText = "SELECT * FROM tblDuctPipe WHERE RoomID=" & mshtRoomID & " AND RoomIDSub = " & mshtRoomIDSub
                gdbRD = gcmd.ExecuteReader
                If gdbRD.HasRows = False Then
                    mshtTargetRow = 0
                Else
                    ' Each row sets the flag when its main product number matches. The flag is
                    ' cleared by any row whose KikiFlg is 9, and on every row while cmdDuctExten
                    ' is visible with Tag 1. Errors inside the loop are skipped by On Error Resume
                    ' Next.
                    Do While gdbRD.Read
                        On Error Resume Next
                        mstrMainPN_2 = GetMainPN(Trim(lblHinban(0).Text))
                        strWorkHin2PN = GetMainPN(gdbRD("Hinban").ToString())
                        If mstrMainPN_2 = strWorkHin2PN Then
                            mshtTargetRow = 1
                        End If
                        If gdbRD("KikiFlg").ToString() = 9 Then
                            mshtTargetRow = 0
                        End If
                        If cmdDuctExten.Visible And CIntSafty(cmdDuctExten.Tag) = 1 Then
                            mshtTargetRow = 0
                        End If
                        On Error GoTo 0
                    Loop
                End If
                gdbRD.Close()
                '削除実行
                If mshtTargetRow = 1 Then
                    ' The delete removes every pipe row of the room and sub-room, not only the
                    ' matching ones.
                    gcmd.CommandText = "DELETE FROM tblDuctPipe WHERE RoomID=" & mshtRoomID & " AND RoomIDSub = " & mshtRoomIDSub
                    mlngDBCount = CShort(gcmd.ExecuteNonQuery)
                End If

                '複数ダクトの削除
                If mshtTargetRow = 0 Then
                    gcmd.CommandText = "SELECT * FROM tblDuctPipeMulti WHERE RoomID=" & mshtRoomID & " AND RoomIDSub = " & mshtRoomIDSub
                    gdbRD = gcmd.ExecuteReader
                    If gdbRD.HasRows = False Then
                        mshtTargetRow = 0
                    Else
                        Do While gdbRD.Read
                            On Error Resume Next
                            mstrMainPN_2 = GetMainPN(Trim(lblHinban(0).Text))
                            strWorkHin2PN = GetMainPN(gdbRD("Hinban").ToString())
                            If mstrMainPN_2 = strWorkHin2PN Then
                                mshtTargetRow = 1
                            End If
                            On Error GoTo 0
                        Loop
                    End If
                    gdbRD.Close()
                    '削除実行
                    If mshtTargetRow = 1 Then
                        gcmd.CommandText = "DELETE FROM tblDuctPipeMulti WHERE RoomID=" & mshtRoomID & " AND RoomIDSub = " & mshtRoomIDSub
                        mlngDBCount = CShort(gcmd.ExecuteNonQuery)
                    End If
                End If

                mshtTCol = CShort(flexHinban.Row)
                mintDaisu = CIntSafty(lblDaisu.Text)    '代数

                mshtEffectiveQIdx = 0
                ' Totals are turned into per-unit values first. For example, lblQOut 12.00 with
                ' lblDaisu 3 gives 4.0, and 4.0 is then looked for in flexHinban column 1.
                msngQOut = CSngSafty(lblQOut.Text) / mintDaisu
                msngQIn = CSngSafty(lblQIn.Text) / mintDaisu

                ' Rows from 1 up are scanned, and the first row is taken whose column 1 equals the
                ' per-unit outlet value or whose column 3 equals the per-unit intake value. Values
                ' are compared as exact Single values.
                For mshtQIn = 1 To flexHinban.Rows.Count - 1
                    '上部の場合
                    If msngQOut > 0 Then
                        If IsDBNull(flexHinban(mshtQIn, 1)) = False Then
                            If msngQOut = flexHinban(mshtQIn, 1) Then
                                mshtEffectiveQIdx = mshtQIn
                                Exit For
                            End If
                        End If
                    End If
                    '下部の場合
                    If msngQIn > 0 Then
                        If IsDBNull(flexHinban(mshtQIn, 3)) = False Then
                            If msngQIn = flexHinban(mshtQIn, 3) Then
                                mshtEffectiveQIdx = mshtQIn
                                Exit For
                            End If
                        End If
                    End If
                Next

                ' When no row matches, the row the user selected in flexHinban is kept.
                If mshtEffectiveQIdx > 0 Then flexHinban.Row = mshtEffectiveQIdx

                '代表値に代数を乗じて総有効吹出量を求める
                If IsDBNull(flexHinban(flexHinban.Row, 1)) = False Then
                    ' The selected row's representative value is multiplied by the unit count. For
                    ' example, 4.2 with 3 units is shown as "12.60". A null in column 1 gives 0
                    ' instead.
                    lblQOut.Text = Format(CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ0)) * mintDaisu, "0.00")
                Else
                    lblQOut.Text = 0
                End If

                If IsDBNull(flexHinban(flexHinban.Row, 2)) = False Then
                    ' Column 2's value is forced to 0 when the main product's KikiFlg_N is a
                    ' pipe-all-in or ten-in type (either check returning 1).
                    If IsPaipe_All_In(mintKikiFlg0) = 1 Then
                        lblQ.Text = 0
                    Else
                        If IsTen_In(mintKikiFlg0) = 1 Then
                            lblQ.Text = 0
                        Else
                            lblQ.Text = Format(CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ)) * mintDaisu, "0.00")
                        End If
                    End If
                Else
                    lblQ.Text = 0
                End If

                '品番下部の吸い込み量有効値
                If IsDBNull(flexHinban(flexHinban.Row, 3)) = False Then
                    lblQIn.Text = Format(CSngSafty(flexHinban(flexHinban.Row, HinbanTextMatrixIndex.gcintHinbanIdx_EffectQ1)) * mintDaisu, "0.00")
                Else
                    lblQIn.Text = 0
                End If
                ' When there is intake but no outlet airflow, lblQ is also set to 0.
                If CSngSafty(lblQIn.Text) > 0 And CSngSafty(lblQOut.Text) = 0 Then
                    lblQ.Text = 0
                End If

                ' calNeed runs after lblQOut, lblQ and lblQIn have been recalculated.
                Call calNeed()
            End If
        End If

        mintKikiSyu = L_W.Hz
        mshtLocation = L_W.Location

        'Qhi部分風量台数が0のときは初期値を設定する
        If CLngSafty((cmdQhiBu.Tag)) = 0 Then
            cmdQhiBu.Tag = 10001000
        End If

        '寒冷地での使用チェック
        If gintHinbanSw = 0 Or gintHinbanSw = 1 Then
            Dim mPow As Short
            Dim mstrMessage As String
            mPow = 0
            mstrMessage = ""
            ' Locations 0, 1 and 2 test columns T1, T2 and T3 of the first master row for the main
            ' product. Any value other than "1", including null, sets the warning. Locations of 3
            ' or more are not checked.
            If mshtLocation < 3 Then
                mPow = 0
                mstrMainPN_2 = GetMainPN(Trim(lblHinban(0).Text))
                gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(mstrMainPN_2, "'", "''") & "'"
                gdbRDMst = gcmdMst.ExecuteReader
                If gdbRDMst.HasRows = False Then
                Else
                    Do While gdbRDMst.Read
                        Select Case mshtLocation
                            Case 0
                                If gdbRDMst("T1").ToString <> "1" Then
                                    mPow = 1
                                    mstrMessage = Trim(lblHinban(0).Text)
                                    Exit Do
                                End If
                            Case 1
                                If gdbRDMst("T2").ToString <> "1" Then
                                    mPow = 1
                                    mstrMessage = Trim(lblHinban(0).Text)
                                    Exit Do
                                End If
                            Case 2
                                If gdbRDMst("T3").ToString <> "1" Then
                                    mPow = 1
                                    mstrMessage = Trim(lblHinban(0).Text)
                                    Exit Do
                                End If
                        End Select
                        Exit Do
                    Loop
                End If
                gdbRDMst.Close()
                If mPow = 1 Then
                    ' The warning does not stop ApplyData; the values are still applied.
                    MsgBox("寒冷地での使用はしないで下さい。" & vbCrLf & "  " & mstrMessage, MsgBoxStyle.Exclamation, "機器選定")
                End If
            End If
        End If

        ' flexSelect branch: the three product codes, their prices and counts go into fixed
        ' columns of the current row.
        If gintHinbanSw = 0 Then
            Dim csGold As CellStyle
            Dim rngGold As CellRange
            Dim csWhite As CellStyle
            Dim rngWhite As CellRange

            If frmMain.flexSelect.Row = 0 Then frmMain.flexSelect.Row = 3
            frmMain.flexSelect(frmMain.flexSelect.Row, 23) = lblHinban(0).Text   '品番コード1
            mstrNotch = ""
            ' SetHinmeiTanka fills mstrNotch and i for each code. mstrNotch is reset before each
            ' call so that one product's price never carries over to the next. The pairs go to
            ' columns 22/37, 25/38 and 29/39.
            Call SetHinmeiTanka(Trim(lblHinban(0).Text), i, mstrNotch)
            frmMain.flexSelect(frmMain.flexSelect.Row, 22) = mstrNotch '単価
            frmMain.flexSelect(frmMain.flexSelect.Row, 37) = i
            frmMain.flexSelect(frmMain.flexSelect.Row, 26) = lblHinban(1).Text   '品番コード2
            mstrNotch = ""
            Call SetHinmeiTanka(Trim(lblHinban(1).Text), i, mstrNotch)
            frmMain.flexSelect(frmMain.flexSelect.Row, 25) = mstrNotch '単価
            frmMain.flexSelect(frmMain.flexSelect.Row, 38) = i
            frmMain.flexSelect(frmMain.flexSelect.Row, 30) = lblHinban(2).Text   '品番3
            mstrNotch = ""
            Call SetHinmeiTanka(Trim(lblHinban(2).Text), i, mstrNotch)
            frmMain.flexSelect(frmMain.flexSelect.Row, 29) = mstrNotch '単価
            frmMain.flexSelect(frmMain.flexSelect.Row, 39) = i

            ' With no equipment type chosen, column 40 takes the form's mintKikiFlg when a duct is
            ' shown, or else flexHinban column 18 with column 55 from column 24. A chosen type
            ' instead reads lstKikiType and lstKikiFlg_N at the combo's index, so the two lists
            ' must stay in the same order as cboKikiSyu.
            If cboKikiSyu.SelectedIndex = -1 Then
                If lblDuct.Visible = True Then
                    frmMain.flexSelect(frmMain.flexSelect.Row, 40) = mintKikiFlg
                Else
                    frmMain.flexSelect(frmMain.flexSelect.Row, 40) = flexHinban(flexHinban.Row, 18)
                    frmMain.flexSelect(frmMain.flexSelect.Row, 55) = flexHinban(flexHinban.Row, 24)
                End If
            Else
                frmMain.flexSelect(frmMain.flexSelect.Row, 40) = CIntSafty(lstKikiType.Items(cboKikiSyu.SelectedIndex))
                frmMain.flexSelect(frmMain.flexSelect.Row, 55) = CLngSafty(lstKikiFlg_N.Items(cboKikiSyu.SelectedIndex))
            End If

            ' Column 42 holds 1 for a duct, the Qhi Tag for Qhi ten types, 2 for a duct extension,
            ' and 0 otherwise. Column 21 shows the marker for all of these except the two Qhi Tag
            ' values 1000100 and 10001000.
            If lblDuct.Visible Then
                frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 1
                frmMain.flexSelect(frmMain.flexSelect.Row, 21) = "　○"
            Else
                frmMain.flexSelect(frmMain.flexSelect.Row, 21) = ""
                If IsQhi_Ten(mintKikiFlg0) = 1 Then
                    frmMain.flexSelect(frmMain.flexSelect.Row, 42) = CLngSafty((cmdQhiBu.Tag))
                    If CLngSafty((cmdQhiBu.Tag)) = 1000100 Or CLngSafty((cmdQhiBu.Tag)) = 10001000 Then
                        frmMain.flexSelect(frmMain.flexSelect.Row, 21) = ""
                    Else
                        frmMain.flexSelect.SetData(frmMain.flexSelect.Row, 21, "　○")
                    End If
                Else
                    If cmdDuctExten.Visible And CIntSafty(cmdDuctExten.Tag) = 1 Then
                        frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 2
                        frmMain.flexSelect(frmMain.flexSelect.Row, 21) = "　○"
                    Else
                        frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 0
                    End If
                End If
            End If

            If cboKikiSyu.SelectedIndex = -1 Then
            Else
                ' For equipment type 4, the airflow cell is coloured: column 18 when intake is
                ' nonzero, else column 16. It is gold when a duct is shown and white otherwise.
                If CIntSafty(lstKikiType.Items(cboKikiSyu.SelectedIndex)) = 4 Then
                    If lblDuct.Visible Then
                        csGold = frmMain.flexSelect.Styles.Add("Gold")
                        csGold.BackColor = System.Drawing.Color.Gold
                        If CSngSafty((lblQIn.Text)) <> 0 Then
                            rngGold = frmMain.flexSelect.GetCellRange(frmMain.flexSelect.Row, 18, frmMain.flexSelect.Row, 18)
                        Else
                            rngGold = frmMain.flexSelect.GetCellRange(frmMain.flexSelect.Row, 16, frmMain.flexSelect.Row, 16)
                        End If
                        rngGold.Style = csGold
                    Else
                        csWhite = frmMain.flexSelect.Styles.Add("White")
                        csWhite.BackColor = System.Drawing.Color.White
                        If CSngSafty((lblQIn.Text)) <> 0 Then
                            rngWhite = frmMain.flexSelect.GetCellRange(frmMain.flexSelect.Row, 18, frmMain.flexSelect.Row, 18)
                        Else
                            rngWhite = frmMain.flexSelect.GetCellRange(frmMain.flexSelect.Row, 16, frmMain.flexSelect.Row, 16)
                        End If
                        rngWhite.Style = csWhite
                    End If
                End If
            End If

            frmMain.flexSelect(frmMain.flexSelect.Row, 48) = 2

            'ダクトの場合、選択ノッチをセットする。
            If lblDuct.Visible = True Then
                frmMain.flexSelect(frmMain.flexSelect.Row, 50) = CIntSafty(lblDuctSelectNotch.Text)
                frmMain.flexSelect(frmMain.flexSelect.Row, 51) = lblDuctNotchType.Text
            Else
                frmMain.flexSelect(frmMain.flexSelect.Row, 50) = flexHinban(flexHinban.Row, 20) '標準ノッチセット
                frmMain.flexSelect(frmMain.flexSelect.Row, 51) = flexHinban(flexHinban.Row, 0) '標準ノッチセット
            End If

            Dim strHinbanTemp As String
            Dim intNotchtemp As Short
            Dim intGaiHoseiTemp As Short
            Dim msngArenaStd1 As Single
            Dim newPfan As Single
            Dim sPowAdd As String
            msngArenaStd1 = 0
            newPfan = 0
            ' The product code is read back from column 23, which was just written from
            ' lblHinban(0).
            strHinbanTemp = CStr(frmMain.flexSelect(frmMain.flexSelect.Row, 23))
            intNotchtemp = CShort(flexHinban(flexHinban.Row, 20))
            sPowAdd = ""
            intGaiHoseiTemp = 0
            If lblDuct.Visible Then
                intNotchtemp = CIntSafty(lblDuctSelectNotch.Text)
            End If

            ' GetPow_MstHinSPEC fills msngArenaStd1 and newPfan for this code and notch. newPfan
            ' is written rounded to a whole number by the "0" format.
            Call GetPow_MstHinSPEC(strHinbanTemp, intNotchtemp, sPowAdd, intGaiHoseiTemp, msngArenaStd1, newPfan, 100)
            frmMain.flexSelect(frmMain.flexSelect.Row, 34) = msngArenaStd1
            frmMain.flexSelect(frmMain.flexSelect.Row, 35) = Format(newPfan, "0")

            '機器銘板情報セット
            frmMain.flexSelect(frmMain.flexSelect.Row, 52) = lblHinbanPN.Text
            frmMain.flexSelect(frmMain.flexSelect.Row, 53) = lblCRName.Text
            frmMain.flexSelect(frmMain.flexSelect.Row, 54) = lblLVMainPN.Text

        Else

            ' flexOther branch: the same three code, price and count triples go to columns 6/5/16,
            ' 9/8/17 and 13/12/18, with row 0 replaced by row 1.
            If gintHinbanSw = 1 Then
                If frmMain.flexOther.Row = 0 Then frmMain.flexOther.Row = 1
                frmMain.flexOther(frmMain.flexOther.Row, 6) = lblHinban(0).Text   '品番コード1
                mstrNotch = ""
                Call SetHinmeiTanka(Trim(lblHinban(0).Text), i, mstrNotch)
                frmMain.flexOther(frmMain.flexOther.Row, 5) = mstrNotch '単価
                frmMain.flexOther(frmMain.flexOther.Row, 16) = i

                frmMain.flexOther(frmMain.flexOther.Row, 9) = lblHinban(1).Text   '品番コード2
                mstrNotch = ""
                Call SetHinmeiTanka(Trim(lblHinban(1).Text), i, mstrNotch)
                frmMain.flexOther(frmMain.flexOther.Row, 8) = mstrNotch '単価
                frmMain.flexOther(frmMain.flexOther.Row, 17) = i

                frmMain.flexOther(frmMain.flexOther.Row, 13) = lblHinban(2).Text   '品番3
                mstrNotch = ""
                Call SetHinmeiTanka(Trim(lblHinban(2).Text), i, mstrNotch)
                frmMain.flexOther(frmMain.flexOther.Row, 12) = mstrNotch '単価
                frmMain.flexOther(frmMain.flexOther.Row, 18) = i

                ' Columns 7, 10 and 14 get flexHinban values here, but the count block below
                ' overwrites them with unit counts.
                frmMain.flexOther(frmMain.flexOther.Row, 7) = flexHinban(flexHinban.Row, 6)
                frmMain.flexOther(frmMain.flexOther.Row, 10) = flexHinban(flexHinban.Row, 9)
                frmMain.flexOther(frmMain.flexOther.Row, 14) = flexHinban(flexHinban.Row, 12)
                frmMain.flexOther(frmMain.flexOther.Row, 19) = flexHinban(flexHinban.Row, 18)
                If cmdDuctExten.Visible And CIntSafty(cmdDuctExten.Tag) = 1 Then
                    frmMain.flexOther(frmMain.flexOther.Row, 23) = 2
                Else
                    frmMain.flexOther(frmMain.flexOther.Row, 23) = 0
                End If

                ' For Qhi ten types the Qhi Tag replaces the duct extension value in column 23.
                If IsQhi_Ten(mintKikiFlg0) = 1 Then
                    frmMain.flexOther(frmMain.flexOther.Row, 23) = CLngSafty((cmdQhiBu.Tag))
                End If

                frmMain.flexOther(frmMain.flexOther.Row, 29) = 2
                frmMain.flexOther(frmMain.flexOther.Row, 19) = flexHinban(flexHinban.Row, 18)
                frmMain.flexOther(frmMain.flexOther.Row, 33) = flexHinban(flexHinban.Row, 24)

                '機器銘板情報セット
                frmMain.flexOther(frmMain.flexOther.Row, 30) = lblHinbanPN.Text
                frmMain.flexOther(frmMain.flexOther.Row, 31) = lblCRName.Text
                frmMain.flexOther(frmMain.flexOther.Row, 32) = lblLVMainPN.Text
            End If
        End If


        ' Counts are written as unit count times the per-unit master counts. For example, lblDaisu
        ' 3 with HDNum 2 and SWNum 1 gives 3, 6 and 3 in columns 24, 27 and 31.
        If gintHinbanSw = 0 Then
            frmMain.flexSelect(frmMain.flexSelect.Row, 16) = Format(CSngSafty((lblQOut.Text)), "0.00") '吹出量
            frmMain.flexSelect(frmMain.flexSelect.Row, 17) = Format(CSngSafty((lblQ.Text)), "0.00")
            frmMain.flexSelect(frmMain.flexSelect.Row, 18) = Format(CSngSafty((lblQIn.Text)), "0.00")
            frmMain.flexSelect(frmMain.flexSelect.Row, 24) = CIntSafty(lblDaisu.Text) '現在の品番の総台数
            frmMain.flexSelect(frmMain.flexSelect.Row, 27) = CIntSafty(lblDaisu.Text) * mintDaisuRDOnD '現在の品番の電源台数
            frmMain.flexSelect(frmMain.flexSelect.Row, 31) = CIntSafty(lblDaisu.Text) * mintDaisuNumpD '現在の品番の本体台数
            'ダクトの有無を設定する
            If lblDuct.Visible = True Then
                frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 1
            Else
                If IsQhi_Ten(mintKikiFlg0) = 1 Then
                    frmMain.flexSelect(frmMain.flexSelect.Row, 42) = CLngSafty((cmdQhiBu.Tag))
                    If CLngSafty((cmdQhiBu.Tag)) = 1000100 Or CLngSafty((cmdQhiBu.Tag)) = 10001000 Then
                        frmMain.flexSelect(frmMain.flexSelect.Row, 21) = ""
                    Else
                        frmMain.flexSelect.SetData(frmMain.flexSelect.Row, 21, "　○")
                    End If
                Else
                    If cmdDuctExten.Visible And CIntSafty(cmdDuctExten.Tag) = 1 Then
                        frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 2
                        frmMain.flexSelect(frmMain.flexSelect.Row, 21) = "　○"
                    Else
                        frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 0
                    End If
                End If
            End If
        Else
            If gintHinbanSw = 1 Then
                frmMain.flexOther(frmMain.flexOther.Row, 7) = mshtDaisu  '代数
                frmMain.flexOther(frmMain.flexOther.Row, 10) = mshtDaisu * mintDaisuRDOnD '現在の品番の電源台数
                frmMain.flexOther(frmMain.flexOther.Row, 14) = mshtDaisu * mintDaisuNumpD '現在の品番の本体台数
            End If
        End If

        ' For main product codes containing "28US", column 42 is reduced to 1 or 0 by the duct
        ' display alone, replacing any Qhi or extension value.
        If InStr(lblHinban(0).Text, "28US") > 0 Then
            If gintHinbanSw = 0 Then
                If lblDuct.Visible = True Then
                    frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 1
                Else
                    frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 0
                End If
            End If
        End If

        ' Codes containing "HTC2" or "HGC2" get the same 1-or-0 override of column 42.
        If InStr(lblHinban(0).Text, "HTC2") > 0 Or InStr(lblHinban(0).Text, "HGC2") > 0 Then
            If gintHinbanSw = 0 Then
                If lblDuct.Visible = True Then
                    frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 1
                Else
                    frmMain.flexSelect(frmMain.flexSelect.Row, 42) = 0
                End If
            End If
        End If

        '一品入力用スイッチ無チェック？
        If chkSw.Checked Then
            If gintHinbanSw = 0 Then
                frmMain.flexSelect(frmMain.flexSelect.Row, 31) = 0
                frmMain.flexSelect(frmMain.flexSelect.Row, 57) = 1
            Else
                frmMain.flexOther(frmMain.flexOther.Row, 14) = 0
                frmMain.flexOther(frmMain.flexOther.Row, 35) = 1
            End If
        Else
            '通常時
            If gintHinbanSw = 0 Then
                frmMain.flexSelect(frmMain.flexSelect.Row, 31) = mshtDaisu * mintDaisuNumpD
                frmMain.flexSelect(frmMain.flexSelect.Row, 57) = 0
            Else
                frmMain.flexOther(frmMain.flexOther.Row, 14) = mshtDaisu * mintDaisuNumpD '現在の品番の本体台数
                frmMain.flexOther(frmMain.flexOther.Row, 35) = 0
            End If
        End If

        ' True is set only here, after both the checks and all grid writes have completed.
        ApplyData = True

    End Function

End Class
