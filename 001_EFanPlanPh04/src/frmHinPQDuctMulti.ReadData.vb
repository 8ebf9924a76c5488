' Loads the saved multi-duct settings for the room currently selected on the main form into this
' form's controls. The room and equipment type come from one of two main-form grids, depending on
' gintHinbanSw. Those keys query tblDuctPipeMulti, and the inputs are filled only when the first
' returned row's Hinban matches the current model number. Each branch's duct code is read from its
' DuctCode column, or derived from its Syu column through GetDuctCodeNon, and then a few codes are
' remapped. On a normal exit, mintNoti_On and mintRevSw are 1 only if data was loaded and 0
' otherwise.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmHinPQDuctMulti
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Works through the shared gcmd and gdbRD, overwriting gcmd.CommandText and replacing whatever
    ''' reader gdbRD held before.
    ''' </summary>
    Public Sub ReadDuctPipeData()
        Dim intRoomID As Short
        Dim intRoomIDSub As Short
        Dim intFlg As Short
        Dim strGril As String = ""
        Dim strAssyNen_1 As String

        intFlg = 0
        mintNoti_On = 0 '通知フラグを利用して、ループを防ぐ
        ' Starts at -1, so it keeps that value only if an error leaves the routine before any of
        ' the later 0 or 1 assignments.
        mintRevSw = -1 '計算結果
        ' Value 0 reads the current flexSelect row with its sub ID and sets KikiType 0. Value 1
        ' reads flexOther with sub ID 0 and sets KikiType 1. Any other value leaves both IDs and
        ' intFlg at 0.
        Select Case gintHinbanSw
            Case 0
                intRoomID = CIntSafty(frmMain.flexSelect.Item(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomID))
                intRoomIDSub = CIntSafty(frmMain.flexSelect.Item(frmMain.flexSelect.Row, SelectTextMatrixIndex.gcintSelectIdx_RoomIDSub))
                intFlg = 0
            Case 1
                intRoomID = CIntSafty(frmMain.flexOther.Item(frmMain.flexOther.Row, OtherTextMatrixIndex.gcintOtherIdx_RoomID))
                intRoomIDSub = 0
                intFlg = 1
        End Select

        ' The zeta boxes are emptied first, so they stay empty unless a matching row fills them
        ' under the hand-entry flags.
        txtZeta.Text = ""
        txtZeta.Tag = ""
        txtZetaA1.Text = ""
        txtZetaA1.Tag = ""
        txtZetaA2.Text = ""
        txtZetaA2.Tag = ""

        ' Both IDs are Short values turned into text, so the filter reads, for example, RoomID=12
        ' AND RoomIDSub = 0 AND KikiType=1.
        gcmd.CommandText = "SELECT * FROM tblDuctPipeMulti WHERE RoomID=" & CStr(intRoomID) & " AND RoomIDSub = " & CStr(intRoomIDSub)
        gcmd.CommandText = gcmd.CommandText & " AND KikiType=" & CStr(intFlg)
        gdbRD = gcmd.ExecuteReader

        ' When no row exists, only input indexes 2, 3, 6, 7, 10, 11 and 12 are cleared; the other
        ' inputs and both grille combos keep their previous text.
        If gdbRD.HasRows = False Then
            txtInput(2).Text = ""
            txtInput(3).Text = ""

            txtInput(6).Text = ""
            txtInput(7).Text = ""
            txtInput(10).Text = ""
            txtInput(11).Text = ""

            txtInput(12).Text = ""
            lblQ1.Text = ""
            cmdQhi(mintMode).Tag = "" 'ｹｰｼｬﾋﾞ印無し
            mintNoti_On = 0 '通知フラグを利用して、ループを防ぐ
            mintRevSw = 0 '計算結果
        Else
            ' The body always ends with Exit Do, so only the first returned row is examined.
            Do Until gdbRD.Read = False

                On Error GoTo DbErrorHandler

                strAssyNen_1 = ""
                ' When L_W.Hz_chg is 1, the model number is taken from this form's label;
                ' otherwise it comes from the first label on frmHinban.
                If L_W.Hz_chg = 1 Then
                    strAssyNen_1 = lblHinban.Text
                Else
                    strAssyNen_1 = frmHinban.lblHinban(0).Text
                End If

                ' Both sides are trimmed so padding does not count. A mismatch treats the stored
                ' row as belonging to another model and clears the fields as in the no-row case.
                If Trim(gdbRD("Hinban").ToString) <> Trim(strAssyNen_1) Then
                    txtInput(2).Text = ""
                    txtInput(3).Text = ""

                    txtInput(6).Text = ""
                    txtInput(7).Text = ""
                    txtInput(10).Text = ""
                    txtInput(11).Text = ""

                    txtInput(12).Text = ""
                    lblQ1.Text = ""
                    cmdQhi(mintMode).Tag = "" 'ｹｰｼｬﾋﾞ印無し
                    mintNoti_On = 0 '通知フラグを利用して、ループを防ぐ
                    mintRevSw = 0 '計算結果
                Else
                    ' Text holds the string form of the zeta value and Tag holds the Single
                    ' itself.
                    If mintZetaHandB1 = 1 Then
                        txtZeta.Text = CStr(CSngSafty(gdbRD("zetaB1").ToString))
                        txtZeta.Tag = CSngSafty(gdbRD("zetaB1").ToString)
                    End If

                    cboGril_0.Text = gdbRD("HinbanA1").ToString
                    txtInput(0).Text = gdbRD("Mas_0").ToString
                    txtInput(1).Text = gdbRD("P1_0").ToString
                    txtInput(2).Text = gdbRD("Dlen_0").ToString
                    txtInput(3).Text = gdbRD("Dpos_0").ToString

                    ' Called with the grille just loaded, before mintZetaHandA1 is tested.
                    chkZetaHandMulti(Trim(cboGril_0.Text), 1)

                    If mintZetaHandA1 = 1 Then
                        txtZetaA1.Text = CStr(CSngSafty(gdbRD("zetaA1").ToString))
                        txtZetaA1.Tag = CSngSafty(gdbRD("zetaA1").ToString)
                    End If

                    mstrDuctSyu_0 = ""
                    ' If reading DuctCode_0 raises an error, the assignment is skipped and the
                    ' empty value falls through to the Syu_0 lookup.
                    On Error Resume Next
                    mstrDuctSyu_0 = gdbRD("DuctCode_0").ToString

                    ' From this point on, errors in this row are no longer routed to
                    ' DbErrorHandler.
                    On Error GoTo 0
                    If mstrDuctSyu_0 = "" Then
                        strGril = gdbRD("Syu_0").ToString
                        mstrDuctSyu_0 = GetDuctCodeNon(strGril)
                    End If

                    ' Remaps Y1 to W0, Y0 to X2, Y2 to X3 and Y3 to X4; any other code passes
                    ' through unchanged. The same mapping is applied to all three branches.
                    Select Case mstrDuctSyu_0
                        Case "Y1"
                            mstrDuctSyu_0 = "W0"
                        Case "Y0"
                            mstrDuctSyu_0 = "X2"
                        Case "Y2"
                            mstrDuctSyu_0 = "X3"
                        Case "Y3"
                            mstrDuctSyu_0 = "X4"
                    End Select

                    cboGril_1.Text = gdbRD("HinbanA2").ToString
                    txtInput(4).Text = gdbRD("Mas_1").ToString
                    txtInput(5).Text = gdbRD("P1_1").ToString
                    txtInput(6).Text = gdbRD("Dlen_1").ToString
                    txtInput(7).Text = gdbRD("Dpos_1").ToString

                    chkZetaHandMulti(Trim(cboGril_1.Text), 2)
                    If mintZetaHandA2 = 1 Then
                        txtZetaA2.Text = CStr(CSngSafty(gdbRD("zetaA2").ToString))
                        txtZetaA2.Tag = CSngSafty(gdbRD("zetaA2").ToString)
                    End If

                    mstrDuctSyu_1 = ""
                    On Error Resume Next
                    mstrDuctSyu_1 = gdbRD("DuctCode_1").ToString

                    On Error GoTo 0
                    If mstrDuctSyu_1 = "" Then
                        strGril = gdbRD("Syu_1").ToString
                        mstrDuctSyu_1 = GetDuctCodeNon(strGril)
                    End If

                    Select Case mstrDuctSyu_1
                        Case "Y1"
                            mstrDuctSyu_1 = "W0"
                        Case "Y0"
                            mstrDuctSyu_1 = "X2"
                        Case "Y2"
                            mstrDuctSyu_1 = "X3"
                        Case "Y3"
                            mstrDuctSyu_1 = "X4"
                    End Select

                    ' The third branch has no grille combo or zeta lookup; only its four numeric
                    ' fields are loaded.
                    txtInput(8).Text = gdbRD("Mas_2").ToString
                    txtInput(9).Text = gdbRD("P1_2").ToString
                    txtInput(10).Text = gdbRD("Dlen_2").ToString
                    txtInput(11).Text = gdbRD("Dpos_2").ToString

                    mstrDuctSyu_2 = ""
                    On Error Resume Next
                    mstrDuctSyu_2 = gdbRD("DuctCode_2").ToString
                    On Error GoTo 0
                    If mstrDuctSyu_2 = "" Then
                        strGril = gdbRD("Syu_2").ToString
                        mstrDuctSyu_2 = GetDuctCodeNon(strGril)
                    End If

                    Select Case mstrDuctSyu_2
                        Case "Y1"
                            mstrDuctSyu_2 = "W0"
                        Case "Y0"
                            mstrDuctSyu_2 = "X2"
                        Case "Y2"
                            mstrDuctSyu_2 = "X3"
                        Case "Y3"
                            mstrDuctSyu_2 = "X4"
                    End Select

                    ' EffectQ is shown to two decimals in both places, so a stored 1.5 appears as
                    ' 1.50.
                    txtInput(12).Text = Format(CSngSafty(gdbRD("EffectQ").ToString), "0.00")
                    lblQ1.Text = Format(CSngSafty(gdbRD("EffectQ").ToString), "0.00")

                    ' A null LH is stored as -1 in the slot for the current mode.
                    If Not IsDBNull(gdbRD("LH")) Then
                        mintLH(mintMode) = CShort(gdbRD("LH").ToString)
                    Else
                        mintLH(mintMode) = -1    ''2010/05/12
                    End If

                    mintGrilleCnt = CShort(gdbRD("GrilleCnt").ToString)

                    If chkNonUse.Visible Then
                        '=== 20080619 === ｸﾞﾘﾙ設定数１は、ｸﾞﾘﾙ無し選択する
                        If mintGrilleCnt = 1 Then
                            ' Me.Tag reads ChkNon only while chkNonUse is being checked, and is
                            ' cleared immediately afterwards.
                            Me.Tag = "ChkNon"
                            chkNonUse.Checked = True
                            Me.Tag = ""
                        End If
                    End If

                    ' These flags reach 1 only on this path, where the row's model number matched.
                    mintNoti_On = 1 '通知フラグを利用して、ループを防ぐ
                    mintRevSw = 1 '計算結果
                    txtRoom_0.Text = gdbRD("RoomName_0").ToString
                    txtRoom_1.Text = gdbRD("RoomName_1").ToString
                End If
                On Error GoTo 0
                Exit Do
            Loop
        End If
        ' Closes the reader on every path that ends without an error.
        gdbRD.Close()

        Exit Sub

DbErrorHandler:
        ' Errors -2147417851 and 5 resume at the next statement. After the first, error handling
        ' is turned off; after error 5, this handler stays active.
        If Err.Number = -2147417851 Then
            On Error GoTo 0
            Resume Next
        End If

        If Err.Number = 5 Then
            Resume Next
        End If

        ' ErrMsg decides the outcome: True resumes at the next statement, and False falls through
        ' to close the reader and leave.
        If ErrMsg(Err.Number, "ReadDuctPipeData") = True Then
            On Error GoTo 0
            Resume Next
        End If

        On Error GoTo 0
        ' The reader is closed here because the normal close was skipped.
        If gdbRD IsNot Nothing AndAlso Not gdbRD.IsClosed Then gdbRD.Close()

    End Sub

End Class
